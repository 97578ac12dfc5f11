''' <summary>
''' Colours a form's top-level controls by name. Names containing "basePane" or "Panel" take the
''' panel colour, and names containing "listview" in any case take the list view colour; nested
''' controls are not visited.
''' </summary>
Public Module RoutForm
    Public Sub ColorStyle(ByVal CtrlForm As Form)
        Dim ctrl As Control
        For Each ctrl In CtrlForm.Controls
            If ctrl.Name.Contains("basePane") Then
                ctrl.BackColor = SetStyle.Default.ColorPanel
            End If
            If ctrl.Name.Contains("Panel") Then
                ctrl.BackColor = SetStyle.Default.ColorPanel
            End If
            If ctrl.Name.ToLower.Contains("listview") Then
                ctrl.BackColor = SetStyle.Default.ColorListView
            End If
        Next
    End Sub
End Module
