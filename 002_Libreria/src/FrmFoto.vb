''' <summary>
''' Previews a video capture device inside PicCapture through the avicap32 capture window and saves
''' one frame as a temporary image file. Load removes any earlier image and lists the installed
''' drivers. Start creates and connects a capture window. Save copies the current frame through the
''' clipboard, shows it, closes the preview, writes the file and closes the dialog with OK. The
''' capture window handle in hHwnd is shared by the open, save and close steps, so Save and Stop
''' need a Start before them.
''' </summary>
Public Class FrmFoto
    'struttura api windows
    Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Object) As Integer
    Declare Function SetWindowPos Lib "user32" Alias "SetWindowPos" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Declare Function DestroyWindow Lib "user32" Alias "DestroyWindow" (ByVal hndw As Integer) As Boolean
    Declare Function capCreateCaptureWindowA% Lib "avicap32.dll" (ByVal lpszWindowName$, ByVal dwStyle%, ByVal x%, ByVal y%, ByVal nWidth%, ByVal nHeight As Short, ByVal hWndParent%, ByVal nID%)
    Declare Function capGetDriverDescriptionA Lib "avicap32.dll" (ByVal wDriver As Short, ByVal lpszName As String, ByVal cbName As Integer, ByVal lpszVer As String, ByVal cbVer As Integer) As Boolean

    ''' <summary>
    ''' The capture messages are WM_USER (1024) plus an offset, for example 1024 + 10 = 1034 to
    ''' connect the driver.
    ''' </summary>
    Const WM_CAP As Short = 1024
    Const WM_CAP_DRIVER_CONNECT = 1034
    Const WM_CAP_DRIVER_DISCONNECT = 1035
    Const WM_CAP_EDIT_COPY = 1054
    Const WM_CAP_SET_PREVIEW = 1074
    Const WM_CAP_SET_PREVIEWRATE = 1076
    Const WM_CAP_SET_SCALE = 1077
    Const WS_CHILD = &H40000000
    Const WS_VISIBLE = &H10000000
    Const SWP_NOMOVE As Short = &H2
    Const SWP_NOSIZE As Short = 1
    Const SWP_NOZORDER As Short = &H4
    Const HWND_BOTTOM As Short = 1

    ''' <summary>
    ''' Driver index used for connecting; the shown code keeps it at 0 whatever LstDevices has
    ''' selected.
    ''' </summary>
    Dim iDevice As Integer = 0
    Dim hHwnd As Integer
    Private _Filename As String = ""

    ''' <summary>
    ''' Returns "" when the file does not exist, so callers get "" after Cancel or after a Save that
    ''' found no bitmap.
    ''' </summary>
    Public ReadOnly Property FileName() As String
        Get
            If IO.File.Exists(_Filename) = False Then
                Return ""
            Else
                Return _Filename
            End If
        End Get
    End Property
    'verifica e aggiunge dispositivi che gestiscono il formato video
    Private Sub LoadDeviceList()
        Dim driverName As String
        Dim driverVersion As String
        Dim retVal As Boolean
        Dim i As Integer

        ' The API writes into buffers the caller supplies, so both strings hold 100 spaces to
        ' match the sizes passed; Trim then strips the padding.
        driverName = Space(100)
        driverVersion = Space(100)

        ' Probes driver indices 0, 1, 2 and so on, and stops at the first one the API rejects.
        Do
            retVal = capGetDriverDescriptionA(CShort(i), driverName, 100, driverVersion, 100)
            If retVal = True Then LstDevices.Items.Add(driverName.Trim)
            i = i + 1
        Loop While retVal = True

        If LstDevices.Items.Count > 0 Then LstDevices.SelectedIndex = 0
    End Sub

    Private Sub OpenPreviewWindow()
        Dim hHeight As Integer = PicCapture.Height
        Dim wWidth As Integer = PicCapture.Width

        'reimposto la grandezza massima nel caso il formato sia cambiato
        hHwnd = capCreateCaptureWindowA(iDevice, WS_VISIBLE Or WS_CHILD, 0, 0, 640, 480, PicCapture.Handle.ToInt32, 0)

        ' After connecting, scaling stretches the preview to the window, and 66 ms per frame gives
        ' about 15 frames per second. SetWindowPos resizes the 640x480 window to PicCapture, while
        ' SWP_NOMOVE and SWP_NOZORDER keep its place and z-order.
        If SendMessage(hHwnd, WM_CAP_DRIVER_CONNECT, iDevice, 0) Then
            SendMessage(hHwnd, WM_CAP_SET_SCALE, True, 0)
            SendMessage(hHwnd, WM_CAP_SET_PREVIEWRATE, 66, 0)
            SendMessage(hHwnd, WM_CAP_SET_PREVIEW, True, 0)
            SetWindowPos(hHwnd, HWND_BOTTOM, 0, 0, PicCapture.Width, PicCapture.Height, SWP_NOMOVE Or SWP_NOZORDER)
            btnSave.Enabled = True
            btnStop.Enabled = True
            btnStart.Enabled = False
        Else
            ' On a failed connect the unused window is destroyed and Save stays disabled.
            DestroyWindow(hHwnd)
            btnSave.Enabled = False
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim dPic As Image
        Dim dObj As IDataObject
        SendMessage(hHwnd, WM_CAP_EDIT_COPY, 0, 0)
        dObj = Clipboard.GetDataObject()
        ' Cleared first, so a clipboard without a bitmap leaves FileName empty even though the
        ' dialog still returns OK.
        _Filename = ""
        If dObj.GetDataPresent(GetType(Bitmap)) Then
            dPic = dObj.GetData(GetType(Bitmap))
            PicCapture.Image = dPic
            ClosePreviewWindow()
            btnSave.Enabled = False
            btnStop.Enabled = False
            btnStart.Enabled = True
            If System.IO.Directory.Exists(Generale.DatiLocal & "temp\imgtmp") = False Then System.IO.Directory.CreateDirectory(Generale.DatiLocal & "temp\imgtmp")
            ' The fixed name is freed first, so only the latest capture remains.
            If System.IO.File.Exists(Generale.DatiLocal & "temp\imgtmp\image.jpg") Then System.IO.File.Delete(Generale.DatiLocal & "temp\imgtmp\image.jpg")
            dPic.Save(Generale.DatiLocal & "temp\imgtmp\image.jpg", System.Drawing.Imaging.ImageFormat.Bmp)
            _Filename = Generale.DatiLocal & "temp\imgtmp\image.jpg"
        End If
        Me.DialogResult = DialogResult.OK 'passaggio Foto
    End Sub
    Private Sub ClosePreviewWindow()
        ' Disconnects the driver before destroying its window.
        SendMessage(hHwnd, WM_CAP_DRIVER_DISCONNECT, iDevice, 0)
        DestroyWindow(hHwnd)
    End Sub

    Private Sub FrmFoto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Delete errors are ignored so the device list still loads.
            If System.IO.File.Exists(Generale.DatiLocal & "\temp\imgtmp\image.jpg") Then System.IO.File.Delete(Generale.DatiLocal & "\temp\imgtmp\image.jpg")
        Catch ex As Exception

        End Try
        LoadDeviceList()
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        btnStop.Enabled = True
        btnSave.Enabled = True
        OpenPreviewWindow()
    End Sub
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ClosePreviewWindow()
        btnSave.Enabled = False
        btnStop.Enabled = False
        btnStart.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub


End Class
