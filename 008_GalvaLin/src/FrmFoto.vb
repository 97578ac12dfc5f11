Imports System.Runtime.InteropServices
Public Class FrmFoto

  ' Windows Constants needed for working with capture devices
  Private Const WM_CAP As Short = &H400S
  Private Const WM_CAP_DRIVER_CONNECT As Int32 = WM_CAP + 10
  Private Const WM_CAP_DRIVER_DISCONNECT As Int32 = WM_CAP + 11
  Private Const WM_CAP_EDIT_COPY As Int32 = WM_CAP + 30
  Private Const WM_CAP_SET_PREVIEW As Int32 = WM_CAP + 50
  Private Const WM_CAP_SET_PREVIEWRATE As Int32 = WM_CAP + 52
  Private Const WM_CAP_SET_SCALE As Int32 = WM_CAP + 53
  Private Const WS_CHILD As Int32 = &H40000000
  Private Const WS_VISIBLE As Int32 = &H10000000

  Private Const SWP_NOMOVE As Short = &H2S
  Private Const SWP_NOSIZE As Short = 1
  Private Const SWP_NOZORDER As Short = &H4S
  Private Const HWND_BOTTOM As Short = 1

  Private iDevice As Integer = 0
  Private hHwnd As Integer

  Private _Filename As String = ""

  'DLL Declarations for working with Video for Windows devices

  ' API Function to send a message to a window
  Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd _
      As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Object) _
      As Integer

  'API Call to position and size the capture window inside our picture box
  Public Declare Function SetWindowPos Lib "user32" Alias "SetWindowPos" _
      (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal _
      y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) _
      As Integer

  'API Call to initialize our listening post for the capture window
  Public Declare Function capCreateCaptureWindowA Lib "avicap32.dll" (ByVal lpszWindowName _
      As String, ByVal dwStyle As Integer, ByVal x As Integer, ByVal y As Integer, ByVal _
      nWidth As Integer, ByVal nHeight As Short, ByVal hWndParent As Integer, ByVal nID _
      As Integer) As Integer

  'Get Capture Driver Info
  Declare Function capGetDriverDescriptionA Lib "avicap32.dll" _
    (ByVal wDriver As Short, ByVal lpszName As String, ByVal cbName As Integer, ByVal _
    lpszVer As String, ByVal cbVer As Integer) As Boolean

  ' API Calls to close an existing window.
  ' Will use here to destroy capture window

  Public Declare Function DestroyWindow Lib "user32" (ByVal hndw As Integer) As Boolean

  ' Public Methods



  Public ReadOnly Property FileName() As String
    Get
      If System.IO.File.Exists(_Filename) = False Then _
      Return ""
      Return _Filename
    End Get
  End Property


  ' Private Methods

  Private Sub LoadDeviceList()
    Dim strName As String = Space(100)
    Dim strVer As String = Space(100)
    Dim bReturn As Boolean
    Dim x = 0

    ' Get the Device Names and load them to the listbox

    Do
      ' Get Driver name and version
      bReturn = capGetDriverDescriptionA(x, strName, 100, strVer, 100)

      ' If there was a Driver at index, add it to our listbox
      If bReturn Then LstDevices.Items.Add(strName.Trim)

      ' Look for more drivers...
      x = x + 1
    Loop Until bReturn = False

    ' If we located any devices then select the first one
    If LstDevices.Items.Count > 0 Then LstDevices.SelectedIndex = 0
  End Sub

  Private Sub OpenPreviewWindow()

    Dim bReturn As Boolean
    ' Open Preview window in picCapture

    Dim iHeight, iWidth As Integer

    ' Get the height and width of the picture box used to display the capture
    iHeight = PicCapture.Height
    iWidth = PicCapture.Width

    ' Open the capture window and get the window handle (hHwnd) which we can use to work with the window
    hHwnd = capCreateCaptureWindowA(iDevice, WS_VISIBLE Or WS_CHILD, 0, 0, 640, _
        480, PicCapture.Handle.ToInt32, 0)

    ' Connect it to the device object (set it in our listening post)
    If (SendMessage(hHwnd, WM_CAP_DRIVER_CONNECT, iDevice, 0)) Then

      ' Set the preview scale to fit to our size
      SendMessage(hHwnd, WM_CAP_SET_SCALE, -1, 0)

      ' Set the preview rate to 66ms.  Refresh rate .. whatever
      SendMessage(hHwnd, WM_CAP_SET_PREVIEWRATE, 66, 0)

      ' Set preview mode so it is showing in our capture window
      SendMessage(hHwnd, WM_CAP_SET_PREVIEW, -1, 0)

      ' Size the capture window to the dimensions of the picture box
      SetWindowPos(hHwnd, HWND_BOTTOM, 0, 0, PicCapture.Width, _
          PicCapture.Height, SWP_NOMOVE Or SWP_NOZORDER)

      btnSave.Enabled = True
      btnStop.Enabled = True
      btnStart.Enabled = False

    Else
      ' Close the windows and clean up
      bReturn = DestroyWindow(hHwnd)
      btnSave.Enabled = False
    End If

  End Sub

  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

    Dim CopyBMP As Image
    Dim Data As IDataObject

    ' Copy the image to the clipboard
    SendMessage(hHwnd, WM_CAP_EDIT_COPY, 0, 0)

    ' Retrieve the image from the clipboard and convert it to the bitmap
    ' displayed on the picture box.
    Data = Clipboard.GetDataObject()

    _Filename = ""
    If Data.GetDataPresent(GetType(System.Drawing.Bitmap)) Then

      CopyBMP = CType(Data.GetData(GetType(System.Drawing.Bitmap)), Image)

      ' Set...display it.
      PicCapture.Image = CopyBMP

      ' If we were previewing, make sure we stop previewing.
      ClosePreviewWindow()

      ' Set our state variables accordingly


      btnSave.Enabled = False
      btnStop.Enabled = False
      btnStart.Enabled = True



      If System.IO.Directory.Exists(DatiLocal + "temp\imgtmp") = False Then
        System.IO.Directory.CreateDirectory(DatiLocal + "temp\imgtmp")
      End If

      If System.IO.File.Exists(DatiLocal + "temp\imgtmp\image.jpg") = True Then System.IO.File.Delete(DatiLocal + "temp\imgtmp\image.jpg")
      CopyBMP.Save(DatiLocal + "temp\imgtmp\image.jpg", System.Drawing.Imaging.ImageFormat.Bmp)

      _Filename = DatiLocal + "temp\imgtmp\image.jpg"
    End If
    Me.DialogResult = DialogResult.OK


  End Sub

  Private Sub ClosePreviewWindow()
    ' Disconnect from device
    SendMessage(hHwnd, WM_CAP_DRIVER_DISCONNECT, iDevice, 0)

    ' close window
    DestroyWindow(hHwnd)
  End Sub

  Private Sub FrmFoto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      If System.IO.File.Exists(DatiLocal + "\temp\imgtmp\image.jpg") = True Then System.IO.File.Delete(DatiLocal + "\temp\imgtmp\image.jpg")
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
