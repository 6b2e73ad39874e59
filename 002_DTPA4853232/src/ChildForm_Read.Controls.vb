' Sets up the read form and handles its small UI controls. On load it lists the serial ports,
' allocates the two preview bitmaps, builds the lookup table, shows the reference range, prepares
' the save directory and starts the background capture thread, then turns on double buffering for
' the drawing controls. The other handlers re-enable the request buttons after a timer, step the
' device id within 1 to 255, close the serial port and reset progress, switch the save path
' between a timestamped name and the directory, and toggle the enlarged view together with
' _autoScale.
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices.Marshal

Imports System.Threading.Thread


Partial Public Class ChildForm_Read
	Inherits System.Windows.Forms.Form

	Delegate Sub Dele_Progressbar_Show()
	Delegate Sub List_View()

    ''' <summary>
    ''' Holds one color as three bytes, so each channel ranges from 0 to 255.
    ''' </summary>
    Structure STRUCT_RGB

        Public red_k As Byte
        Public green_k As Byte
        Public blue_k As Byte


    End Structure




    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


		Try
			Dim strs As String
			Dim ps() As String = SerialPort.GetPortNames
			For i As Integer = 0 To ps.Length - 1
				strs = ps(i)
				ComboBox1.Items.Add(strs)
			Next i


			' With no ports the list is empty and index 0 throws, which lands in the catch below;
			' loading then continues with the rest of the setup.
			ComboBox1.SelectedIndex = 0




		Catch EX As Exception
			MessageBox.Show("DATA_CONNECT_FAIL")
		End Try


		' Both views use 32bpp ARGB bitmaps sized to their picture boxes, since SetPixel and
		' Graphics.FromImage refuse indexed bitmaps.
		_screenBitmap = New Bitmap(SCREEN_VIEW_3232.Size.Width, SCREEN_VIEW_3232.Size.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
		SCREEN_VIEW_3232.Image = _screenBitmap

		_originBitmap = New Bitmap(PictureBox_ORIGIN_3232.Size.Width, PictureBox_ORIGIN_3232.Size.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
		PictureBox_ORIGIN_3232.Image = _originBitmap


		BuildLookupTable()

		' The range fields are in hundredths, so a value of 2550 is shown as 25.5.
		LB_REF_MIN.Text = Format(_minRange / 100, "0.0")
		LB_REF_MAX.Text = Format(_maxRange / 100, "0.0")
		MetroProgressSpinner1.Speed = _spinnerSpeed

		Try
			_saveDirectory = _basePath & "NET_TRANSFER"
			LB_SAVE_PATH.Text = _saveDirectory
			_basePath = My.Settings.SAVEFILE_PATH

			If Not Directory.Exists(_saveDirectory) Then
				Directory.CreateDirectory(_saveDirectory)
			End If
		Catch ex As Exception
			MessageBox.Show(ex.ToString())
		End Try


		Try
			' As a background thread it does not keep the process alive once the forms close.
			_captureThread.IsBackground = True
			_captureThread.Start()
		Catch ex As Exception
			MessageBox.Show(ex.ToString())
		End Try

		' DoubleBuffered is a protected Control property, so it is set through reflection from
		' outside the control to cut flicker on repaint.
		Me.ListView_Temp_3232.GetType().InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty, Nothing, Me.ListView_Temp_3232, New Object() {True})

		Me.SCREEN_VIEW_3232.GetType().InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty, Nothing, Me.SCREEN_VIEW_3232, New Object() {True})

		Me.PictureBox_expansion.GetType().InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty, Nothing, Me.PictureBox_expansion, New Object() {True})

		Me.PictureBox_Clone.GetType().InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty, Nothing, Me.PictureBox_Clone, New Object() {True})


		Me.MetroProgressSpinner1.GetType().InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty, Nothing, Me.MetroProgressSpinner1, New Object() {True})

		PictureBox_expansion.Location = New Point(100, 24)

	End Sub

    Private Sub EnableTimerTick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Stopping first makes the timer fire once per start.
        Timer_EN_BT.Stop()

        BT_Request_Repeat.Enabled = True
        BT_Request_Once.Enabled = True

	End Sub

    'id auto Plus
    Private Sub IncrementId(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Keeps the id at or below 255, so pressing at 255 leaves it at 255; the label is
        ' refreshed either way.
        If _deviceId < &HFF Then
            _deviceId += &H1
        End If
        IdLabel.Text = _deviceId.ToString


	End Sub

    'id auto minus
    Private Sub DecrementId(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Keeps the id at or above 1, so pressing at 1 leaves it at 1.
        If _deviceId > &H1 Then
            _deviceId -= &H1
        End If
        IdLabel.Text = _deviceId.ToString

	End Sub


    'COM CLOSE
    Private Sub ClosePort(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            If MetroProgressSpinner1.Spinning Then
                MetroProgressSpinner1.Spinning = False
            End If

			If Timer_Block.Enabled Then Timer_Block.Stop()


            ' Resetting the progress makes the bar start again from 0.
            _progress = &H0


			' Any exception in this block is swallowed, and the steps after it are skipped.
			If (SerialPort1.IsOpen) Then
				SerialPort1.Close()
			End If

			' The label is updated from the port state after the close attempt, so it changes only
			' if the port really ended up closed.
			If Not (SerialPort1.IsOpen) Then
				Label_COM.Text = "°æ°í : Á¶Á¤ºÒ°¡"
			End If


        Catch ex As Exception

        End Try

	End Sub


    Private Sub UpdateSavePath(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If CheckBox_FILE_SAVE.CheckState = CheckState.Checked Then
            ' The name is the directory followed by yyyyMMdd, hour, minute and second, each two
            ' digits, then _SCRN; at 09:05:03 the time part is 090503.
            _logFilePath = String.Concat(New String() {_saveDirectory, Format(Date.Now, "yyyyMMdd"), Format(Date.Now.Hour, "00"), Format(Date.Now.Minute, "00"), Format(Date.Now.Second, "00"), "_SCRN"})
            LB_SAVE_PATH.Text = _logFilePath
		Else
            LB_SAVE_PATH.Text = _saveDirectory
            _fileCounter = 100
		End If

	End Sub

	Private Sub ToggleExpansion(ByVal sender As Object, ByVal e As EventArgs) Handles BT_ImageSize.Click
		' Each click sets the flag, _autoScale and the enlarged box's visibility to the same
		' state.
		If Not _expansionToggled Then
			_expansionToggled = True
			_autoScale = True
			PictureBox_expansion.Visible = True
		Else
			_expansionToggled = False
			_autoScale = False
			PictureBox_expansion.Visible = False
		End If
	End Sub

End Class
