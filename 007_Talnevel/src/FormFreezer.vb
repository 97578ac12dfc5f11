' Hides a form's redraws behind a snapshot: Freeze copies the form's client area from the screen
' into a PictureBox laid on top, and Unfreeze removes it and disposes it. Calls nest through a
' counter, so only the first Freeze captures and only the matching last Unfreeze restores. Dispose
' forces the restore.
#Region "Imports"
Imports System.Windows.Forms
Imports System.Drawing
#End Region
Public Class FormFreezer
   Implements IDisposable
   Private Form As Form, PictureBox As PictureBox, FreezeCount As Integer = 0
   Public Sub New(ByVal form As Form, Optional ByVal freezeIt As Boolean = False)
      Me.Form = form
      If freezeIt Then Me.Freeze()
   End Sub
   Public Sub Freeze()
      FreezeCount += 1
      ' Nested calls only raise the count; the picture taken by the first call stays in place.
      If FreezeCount > 1 Then Exit Sub
      PictureBox = New PictureBox
      PictureBox.SizeMode = PictureBoxSizeMode.AutoSize
      Dim g As Graphics = Form.CreateGraphics()
      With Form.ClientRectangle
         ' A zero-sized client area gets no image, yet the empty PictureBox is still added on top.
         If .Width > 0 AndAlso .Height > 0 Then PictureBox.Image = New Bitmap(.Width, .Height, g)
         g.Dispose()
         If PictureBox.Image IsNot Nothing Then
            Dim gr As Graphics = Graphics.FromImage(PictureBox.Image)
            gr.CopyFromScreen(Form.PointToScreen(New Point(.Left, .Top)), New Point(0, 0), New Size(.Width, .Height))
            gr.Dispose()
         End If
      End With
      Form.Controls.Add(PictureBox)
      PictureBox.BringToFront()
   End Sub
   Public Sub Unfreeze(Optional ByVal force As Boolean = False)
      If FreezeCount = 0 Then Exit Sub
      FreezeCount -= 1
      ' force drops every nesting level at once; for example, a count of 3 goes straight to 0 and
      ' the picture is removed.
      If force Then FreezeCount = 0
      If FreezeCount > 0 Then Exit Sub
      Form.Controls.Remove(PictureBox)
      Dim img As Image = PictureBox.Image
      PictureBox.Dispose()
      If img IsNot Nothing Then img.Dispose()
      PictureBox = Nothing
   End Sub
   Public ReadOnly Property IsFrozen() As Boolean
      Get
         Return (FreezeCount > 0)
      End Get
   End Property
   Public Overridable Sub Dispose() Implements IDisposable.Dispose
      Me.Unfreeze(True)
   End Sub

End Class
