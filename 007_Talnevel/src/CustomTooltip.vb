Public Class CustomTooltip

    ' Shared so that only one instance will ever be created
    ' in an AppDomain, no matter how the class gets used.
    Private Shared instance As New CustomTooltip

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sizes the shared instance to the text and shows it in a new Popup attached to parent.
    ''' </summary>
    Public Shared Sub ShowTooltip( _
        ByVal parent As Control, _
        ByVal placement As Popup.ePlacement, _
        ByVal text As String)

        With instance
            ' Calculate the size of our host Label control
            Dim g As Graphics = .CreateGraphics

            ' We wish to limit the width of our text, so we start with a
            ' narrow wrapping width and widen it step by step until the
            ' wrapped text is no longer taller than it is wide.
            ' We arbitrarily start with a width of 100.
            Dim size As SizeF
            Dim width As Integer = 100
            Do
                size = g.MeasureString( _
                    text, .Font, New SizeF(width, Integer.MaxValue))

                ' Stops once the wrapped text is shorter than it is wide. The width grows by about
                ' √2 per step: 100, 141, 199, 281…
                If size.Height < width Then
                    Exit Do
                End If

                width = CInt(width * 1.414)
            Loop

            g.Dispose()

            ' The extra pixel covers CInt rounding the measured size down.
            .Label1.Width = CInt(size.Width) + 1
            .Label1.Height = CInt(size.Height) + 1
            .Label1.Text = text
            ' Adds 8 pixels on each side, matching the label's 8,8 position.
            .Size = New Size(.Label1.Width + 16, .Label1.Height + 16)

            ' Display a Popup containing this instance!
            Dim p As New Popup(instance, parent)
            p.HorizontalPlacement = placement
            p.AnimationSpeed = 0
            p.ShowShadow = False

            p.Show()
        End With
    End Sub


End Class
