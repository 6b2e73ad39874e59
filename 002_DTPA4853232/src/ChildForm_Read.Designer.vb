Partial Class ChildForm_Read
    Inherits System.Windows.Forms.Form

#Region "   "

    Friend WithEvents Panel_Referance As System.Windows.Forms.Panel
    Friend WithEvents _Label_REF_MAX As System.Windows.Forms.Label
    Friend WithEvents _Label_REF_MIN As System.Windows.Forms.Label
    Friend WithEvents _Label_IMAGE_REF_BAR As System.Windows.Forms.Label
    Friend WithEvents LB_REF_MAX As System.Windows.Forms.Label
    Friend WithEvents BT_DEC_MAX As System.Windows.Forms.Button
    Friend WithEvents BT_INC_MAX As System.Windows.Forms.Button
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents LB_REF_MIN As System.Windows.Forms.Label
    Friend WithEvents BT_DEC_MIN As System.Windows.Forms.Button
    Friend WithEvents BT_INC_MIN As System.Windows.Forms.Button
    Friend WithEvents PictureBox_ORIGIN_3232 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox_Interpolation_3232 As System.Windows.Forms.CheckBox
    Friend WithEvents SCREEN_VIEW_3232 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BT_Stop As Button
    Friend WithEvents BT_Request_Once As Button
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox18 As PictureBox
    Friend WithEvents _Label_COM_STOP As Label
    Friend WithEvents _Label_REQUEST_ONCE As Label
    Friend WithEvents BT_Request_Repeat As Button
    Friend WithEvents _Label_REQUEST_REPEAT As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents GroupBox_COM As GroupBox
    Friend WithEvents Label_COM As Label
    Friend WithEvents Bt_Find_COM As Button
    Friend WithEvents Bt_COM_OPEN As Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ListView_Temp_3232 As ListView
    Friend WithEvents ColumnHeader44 As ColumnHeader
    Friend WithEvents ColumnHeader45 As ColumnHeader
    Friend WithEvents ColumnHeader46 As ColumnHeader
    Friend WithEvents ColumnHeader47 As ColumnHeader
    Friend WithEvents ColumnHeader48 As ColumnHeader
    Friend WithEvents ColumnHeader49 As ColumnHeader
    Friend WithEvents ColumnHeader50 As ColumnHeader
    Friend WithEvents ColumnHeader51 As ColumnHeader
    Friend WithEvents ColumnHeader52 As ColumnHeader
    Friend WithEvents ColumnHeader53 As ColumnHeader
    Friend WithEvents ColumnHeader54 As ColumnHeader
    Friend WithEvents ColumnHeader55 As ColumnHeader
    Friend WithEvents ColumnHeader56 As ColumnHeader
    Friend WithEvents ColumnHeader57 As ColumnHeader
    Friend WithEvents ColumnHeader58 As ColumnHeader
    Friend WithEvents ColumnHeader59 As ColumnHeader
    Friend WithEvents ColumnHeader60 As ColumnHeader
    Friend WithEvents ColumnHeader61 As ColumnHeader
    Friend WithEvents ColumnHeader62 As ColumnHeader
    Friend WithEvents ColumnHeader63 As ColumnHeader
    Friend WithEvents ColumnHeader64 As ColumnHeader
    Friend WithEvents ColumnHeader65 As ColumnHeader
    Friend WithEvents ColumnHeader66 As ColumnHeader
    Friend WithEvents ColumnHeader67 As ColumnHeader
#End Region
End Class
