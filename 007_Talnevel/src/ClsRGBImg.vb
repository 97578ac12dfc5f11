''' <summary>
''' Recolours a Bitmap pixel by pixel through GetPixel and SetPixel, writing into the Bitmap it is
''' given and returning that same instance. GrayScale replaces each pixel with a weighted luminance.
''' ConvertImage reads the local clock and adds per-channel offsets chosen by hour and by quarter of
''' the hour: dark at night, shifted towards blue in the morning, untouched in mid-afternoon, and
''' darkening again from late afternoon to night. Both methods compute three channel values, clamp
''' each to 0..255 and write an opaque colour, so source alpha is lost. Neither keeps state between
''' calls.
''' </summary>
Public Class ClsRGBImg
    Public Enum TypeDay
        Mattino
        Giorno
        Sera
        Notte
        GrayStyle
    End Enum


    ''' <summary>
    ''' The weights 0.3, 0.59 and 0.11 sum to 1, so for source channels in 0..255 the gray value
    ''' stays in range and the clamps are only a guard. The Double result is rounded to the nearest
    ''' integer on assignment to intGray: R=200, G=100, B=0 gives 119, which is written to all three
    ''' channels.
    ''' </summary>
    Public Function GrayScale(ByVal Img As Bitmap) As Bitmap
        Dim Y As Integer
        Dim X As Integer
        Dim intGray As Integer


        Dim intWidth As Integer
        Dim intHeight As Integer
        Dim RGBColor(2) As Integer


        intWidth = Img.Width - 1
        intHeight = Img.Height - 1

        For Y = 0 To intHeight
            For X = 0 To intWidth
                ' Reads and writes the same Bitmap, so the caller's image is overwritten, and
                ' returning Img gives back that very object.
                Dim PixelColor As Color = Img.GetPixel(X, Y)
                intGray = 0.3 * (PixelColor.R) + 0.59 * (PixelColor.G) + 0.11 * (PixelColor.B)
                RGBColor(0) = intGray
                RGBColor(1) = intGray
                RGBColor(2) = intGray
                If RGBColor(0) < 0 Then RGBColor(0) = 0
                If RGBColor(0) > 255 Then RGBColor(0) = 255
                If RGBColor(1) < 0 Then RGBColor(1) = 0
                If RGBColor(1) > 255 Then RGBColor(1) = 255
                If RGBColor(2) < 0 Then RGBColor(2) = 0
                If RGBColor(2) > 255 Then RGBColor(2) = 255
                ' The three-argument FromArgb sets alpha to 255, so transparent pixels become
                ' opaque.
                Img.SetPixel(X, Y, Color.FromArgb(RGBColor(0), RGBColor(1), RGBColor(2)))
            Next X
        Next Y
        Return Img

    End Function
    ''' <summary>
    ''' Offsets depend on the clock at the moment of the call, so the same image converts
    ''' differently at different hours; like GrayScale, it overwrites and returns the caller's
    ''' Bitmap.
    ''' </summary>
    Public Function ConvertImage(ByVal Img As Bitmap) As Bitmap


        Dim TCorruz As Short = Now.Hour
        ' Quarter of the hour, 1..4. The checks run from the widest bound down so the last match
        ' wins: minute 40 passes < 60 and < 45 but not < 30, giving 3.
        Dim TQuarto As Short = 0
        If Now.Minute < 60 Then
            TQuarto = 4
        End If
        If Now.Minute < 45 Then
            TQuarto = 3
        End If
        If Now.Minute < 30 Then
            TQuarto = 2
        End If
        If Now.Minute < 15 Then
            TQuarto = 1
        End If

        Dim X As Integer
        Dim Y As Integer
        Dim intWidth As Integer
        Dim intHeight As Integer
        Dim RGBColor(2) As Integer


        intWidth = Img.Width - 1
        intHeight = Img.Height - 1

        For Y = 0 To intHeight
            For X = 0 To intWidth
                Dim actualcolor As Color = Img.GetPixel(X, Y)
                Select Case TCorruz
                    ' Midnight removes 200 from every channel, so a channel of 230 becomes 30 and
                    ' any channel at or below 200 ends at 0.
                    Case 0
                        RGBColor(0) = actualcolor.R - 200
                        RGBColor(1) = actualcolor.G - 200
                        RGBColor(2) = actualcolor.B - 200
                    ' Hours 1 to 3 remove 200, 195, 190 or 185 depending on the quarter, easing
                    ' the darkening through each hour: at 2:40 PQ is -10, so a channel of 220
                    ' becomes 30.
                    Case 1 To 3
                        Dim PQ As Short = 0
                        If TQuarto = 1 Then
                            PQ = -20
                        End If
                        If TQuarto = 2 Then
                            PQ = -15
                        End If
                        If TQuarto = 3 Then
                            PQ = -10
                        End If
                        If TQuarto = 4 Then
                            PQ = -5
                        End If
                        RGBColor(0) = actualcolor.R - 180 + PQ
                        RGBColor(1) = actualcolor.G - 180 + PQ
                        RGBColor(2) = actualcolor.B - 180 + PQ
                    ' Hours 4 to 12 apply fixed offsets of R-32, G-6 and B+35, then subtract a
                    ' darkening DefB from all three channels and move DefColMadd from blue to red.
                    ' At 11:05 DefB is 0 and DefColMadd is 20, so pixel (100,100,100) becomes
                    ' (88,94,115).
                    Case 4 To 12
                        Dim DefB As Short = 0
                        Dim DefColMadd As Short = 0
                        ' For hours 4 and 5 the quarter values lower the base rather than
                        ' replacing it. At 4:20 DefB is 160, so channels fall by 160 beyond the
                        ' fixed offsets.
                        If TCorruz = 4 Then
                            DefB = 180
                            If TQuarto = 2 Then
                                DefB = DefB - 20
                            End If
                            If TQuarto = 3 Then
                                DefB = DefB - 40
                            End If
                            If TQuarto = 4 Then
                                DefB = DefB - 50
                            End If
                        End If
                        If TCorruz = 5 Then
                            DefB = 120
                            If TQuarto = 2 Then
                                DefB = DefB - 20
                            End If
                            If TQuarto = 3 Then
                                DefB = DefB - 40
                            End If
                            If TQuarto = 4 Then
                                DefB = DefB - 50
                            End If
                        End If
                        ' Hour 6 ignores the quarter and keeps DefB at 60 throughout.
                        If TCorruz = 6 Then
                            DefB = 60
                        End If
                        ' Hours 7 and 8 step DefB down by 10 per quarter, 60 to 30 and then 30 to
                        ' 0, so the end of hour 8 already matches the zero of hour 9.
                        If TCorruz = 7 Then
                            DefB = 60
                            If TQuarto = 2 Then
                                DefB = DefB - 10
                            End If
                            If TQuarto = 3 Then
                                DefB = DefB - 20
                            End If
                            If TQuarto = 4 Then
                                DefB = DefB - 30
                            End If
                        End If
                        If TCorruz = 8 Then
                            DefB = 30
                            If TQuarto = 2 Then
                                DefB = DefB - 10
                            End If
                            If TQuarto = 3 Then
                                DefB = DefB - 20
                            End If
                            If TQuarto = 4 Then
                                DefB = DefB - 30
                            End If
                        End If
                        If TCorruz = 9 Then
                            DefB = 0
                        End If
                        ' From hour 10 the darkening is gone and DefColMadd rises by 10 per hour,
                        ' pushing red up and blue down by the same amount.
                        If TCorruz = 10 Then
                            DefB = 0
                            DefColMadd = 10
                        End If
                        If TCorruz = 11 Then
                            DefB = 0
                            DefColMadd = 20
                        End If
                        If TCorruz = 12 Then
                            DefB = 0
                            DefColMadd = 30
                        End If
                        RGBColor(0) = actualcolor.R - 32 - DefB + DefColMadd
                        RGBColor(1) = actualcolor.G - 6 - DefB
                        RGBColor(2) = actualcolor.B + 35 - DefB - DefColMadd
                    ' Hours 13 to 15 return on the first pixel, before any SetPixel, so the image
                    ' comes back unchanged; a zero-size image never enters the loop and is
                    ' returned by the final line.
                    Case 13 To 15
                        Return Img
                    ' Hours 16 to 18 lower all channels by DefBB, lower red by DefBR and raise
                    ' blue by DefBG. The quarter checks are exclusive, so DefBB gains 10 once for
                    ' any quarter from 2 to 4, not cumulatively: 17:00-17:14 gives R+0, G-18,
                    ' B-40, and from 17:15 it gives R-10, G-28, B-50.
                    Case 16 To 18
                        Dim DefBR As Short = 91
                        Dim DefBG As Short = 34
                        Dim DefBB As Short = 0
                        If TCorruz = 16 Then
                            DefBR = 81
                            DefBG = 34
                            DefBB = 0
                            If TQuarto = 2 Then
                                DefBB = DefBB + 10
                            End If
                            If TQuarto = 3 Then
                                DefBB = DefBB + 10
                            End If
                            If TQuarto = 4 Then
                                DefBB = DefBB + 10
                            End If
                        End If
                        If TCorruz = 17 Then
                            DefBR = 61
                            DefBG = 24
                            DefBB = 30
                            If TQuarto = 2 Then
                                DefBB = DefBB + 10
                            End If
                            If TQuarto = 3 Then
                                DefBB = DefBB + 10
                            End If
                            If TQuarto = 4 Then
                                DefBB = DefBB + 10
                            End If
                        End If
                        If TCorruz = 18 Then
                            DefBR = 41
                            DefBG = 14
                            DefBB = 60
                            If TQuarto = 2 Then
                                DefBB = DefBB + 10
                            End If
                            If TQuarto = 3 Then
                                DefBB = DefBB + 10
                            End If
                            If TQuarto = 4 Then
                                DefBB = DefBB + 10
                            End If
                        End If
                        RGBColor(0) = actualcolor.R + 91 - DefBR - DefBB
                        RGBColor(1) = actualcolor.G + 12 - DefBB
                        RGBColor(2) = actualcolor.B - 34 + DefBG - DefBB

                    ' Hours 19 to 21 subtract DefBR from every channel, take DefBG further from
                    ' red and give DefBB back to blue. 20:00-20:14 gives R-139, G-138, B-159; hour
                    ' 21 ignores the quarter and gives R-180, G-168, B-180.
                    Case 19 To 21
                        Dim DefBR As Short = 0
                        Dim DefBG As Short = 0
                        Dim DefBB As Short = 0
                        If TCorruz = 19 Then
                            DefBR = 100
                            DefBG = 60
                            DefBB = 15
                            If TQuarto = 2 Then
                                DefBR = DefBR + 10
                            End If
                            If TQuarto = 3 Then
                                DefBR = DefBR + 10
                            End If
                            If TQuarto = 4 Then
                                DefBR = DefBR + 10
                            End If
                        End If
                        If TCorruz = 20 Then
                            DefBR = 150
                            DefBG = 80
                            DefBB = 25
                            If TQuarto = 2 Then
                                DefBR = DefBR + 10
                            End If
                            If TQuarto = 3 Then
                                DefBR = DefBR + 10
                            End If
                            If TQuarto = 4 Then
                                DefBR = DefBR + 10
                            End If
                        End If
                        If TCorruz = 21 Then
                            DefBR = 180
                            DefBG = 91
                            DefBB = 34
                        End If

                        RGBColor(0) = actualcolor.R + 91 - DefBR - DefBG
                        RGBColor(1) = actualcolor.G + 12 - DefBR
                        RGBColor(2) = actualcolor.B - 34 - DefBR + DefBB

                    ' Hours 22 and 23 fall here and get the same 200-point cut as midnight.
                    Case Else
                        RGBColor(0) = actualcolor.R - 200
                        RGBColor(1) = actualcolor.G - 200
                        RGBColor(2) = actualcolor.B - 200
                End Select


                ' Several branches push channels below 0 or above 255, and Color.FromArgb throws
                ' ArgumentException for components outside 0..255, so each channel is clamped
                ' first.
                If RGBColor(0) < 0 Then RGBColor(0) = 0
                If RGBColor(0) > 255 Then RGBColor(0) = 255
                If RGBColor(1) < 0 Then RGBColor(1) = 0
                If RGBColor(1) > 255 Then RGBColor(1) = 255
                If RGBColor(2) < 0 Then RGBColor(2) = 0
                If RGBColor(2) > 255 Then RGBColor(2) = 255
                Img.SetPixel(X, Y, Color.FromArgb(RGBColor(0), RGBColor(1), RGBColor(2)))
            Next X
        Next Y
        Return Img

    End Function


End Class
