Namespace TransferFile

    ''' <summary>
    ''' Rising indexes into the 256-entry level table of ChildForm_Read, one for each colour band.
    ''' </summary>
    Public Module mconect
        ''' <summary>
        ''' SetColorByLevel reads _lookupTable at these indexes with d &lt;= table(index), so the
        ''' first band covers readings up to the entry at 12; entries between the steps, such as 13
        ''' to 23, are never read by it.
        ''' </summary>
        Public Const RGB_value1 As Integer = 12
        Public Const RGB_value2 As Integer = 24
        Public Const RGB_value3 As Integer = 36
        Public Const RGB_value4 As Integer = 48
        Public Const RGB_value5 As Integer = 60
        Public Const RGB_value6 As Integer = 72
        Public Const RGB_value7 As Integer = 84
        Public Const RGB_value8 As Integer = 96
        Public Const RGB_value9 As Integer = 108
        Public Const RGB_value10 As Integer = 120
        Public Const RGB_value11 As Integer = 132
        Public Const RGB_value12 As Integer = 144
        Public Const RGB_value13 As Integer = 156
        Public Const RGB_value14 As Integer = 168
        Public Const RGB_value15 As Integer = 180
        Public Const RGB_value16 As Integer = 192
        Public Const RGB_value17 As Integer = 204
        Public Const RGB_value18 As Integer = 216
        Public Const RGB_value19 As Integer = 228
        ''' <summary>
        ''' This is the last threshold: a reading above the entry at 240 falls through to firered4,
        ''' so 20 thresholds give 21 bands.
        ''' </summary>
        Public Const RGB_value20 As Integer = 240
    End Module

    ''' <summary>
    ''' The colours of the bands, coldest first.
    ''' </summary>
    Public Module RGB_VALUES
        ''' <summary>
        ''' VB does not allow Color as a Const type, so the colours are ReadOnly fields. The
        ''' three-argument FromArgb sets alpha to 255, so every pixel that SetPixel writes is
        ''' opaque.
        ''' </summary>
        Public ReadOnly Blue As Color = Color.FromArgb(0, 0, 255)
        Public ReadOnly Indigo As Color = Color.FromArgb(75, 0, 130)
        Public ReadOnly Purple As Color = Color.FromArgb(128, 0, 128)
        Public ReadOnly Diamond As Color = Color.FromArgb(185, 242, 255)
        Public ReadOnly Gold As Color = Color.FromArgb(255, 215, 0)
        Public ReadOnly Platinum As Color = Color.FromArgb(229, 228, 226)
        Public ReadOnly Garnet As Color = Color.FromArgb(115, 54, 53)
        ''' <summary>
        ''' Gray (128) and gray2 (169) are separate bands, the 8th and the 15th, so both stay even
        ''' though they look alike.
        ''' </summary>
        Public ReadOnly Gray As Color = Color.FromArgb(128, 128, 128)
        Public ReadOnly White As Color = Color.FromArgb(255, 255, 255)
        Public ReadOnly green As Color = Color.FromArgb(0, 128, 0)
        Public ReadOnly lightblue As Color = Color.FromArgb(173, 216, 230)
        Public ReadOnly Brown As Color = Color.FromArgb(165, 42, 42)
        Public ReadOnly magenta As Color = Color.FromArgb(255, 0, 255)
        Public ReadOnly tender As Color = Color.FromArgb(204, 255, 153)
        Public ReadOnly gray2 As Color = Color.FromArgb(169, 169, 169)
        Public ReadOnly pink1 As Color = Color.FromArgb(255, 192, 203)
        Public ReadOnly pink2 As Color = Color.FromArgb(255, 105, 180)
        Public ReadOnly firered1 As Color = Color.FromArgb(255, 99, 71)
        Public ReadOnly firered2 As Color = Color.FromArgb(255, 69, 0)
        Public ReadOnly firered3 As Color = Color.FromArgb(220, 20, 60)
        ''' <summary>
        ''' This is used only for readings above every threshold, and it is the one colour without a
        ''' matching RGB_value constant.
        ''' </summary>
        Public ReadOnly firered4 As Color = Color.FromArgb(178, 34, 34)
    End Module

End Namespace
