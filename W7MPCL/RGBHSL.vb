''' <summary>Colour arithmetic in hue, saturation and lightness.</summary>
Public Class RGBHSL
    ''' <summary>The colour with its lightness multiplied by the factor (below 1 darker, above 1 lighter, capped at white).</summary>
    Public Shared Function ModifyBrightness(ByVal color As Color, ByVal factor As Double) As Color
        ' GetHue gives degrees, so dividing by 360 turns the hue into a fraction of the circle,
        ' and the 1/3 offsets below are 120 degrees apart.
        Dim hue As Double = color.GetHue() / 360
        Dim saturation As Double = color.GetSaturation()
        ' Lightness is scaled and then capped at 1, so lightness 0.7 with factor 2 gives 1, which
        ' is white.
        Dim lightness As Double = Math.Min(1, color.GetBrightness() * factor)
        If saturation = 0 Then
            Dim grey As Integer = CInt(lightness * 255)
            Return Color.FromArgb(color.A, grey, grey, grey)
        End If
        ' q and p are the highest and lowest channel levels: lightness 0.25 and saturation 0.6
        ' give q 0.4 and p 0.1.
        Dim q As Double = If(lightness < 0.5, lightness * (1 + saturation), lightness + saturation - lightness * saturation)
        Dim p As Double = 2 * lightness - q
        Return Color.FromArgb(color.A, Channel(p, q, hue + 1 / 3), Channel(p, q, hue), Channel(p, q, hue - 1 / 3))
    End Function

    Private Shared Function Channel(ByVal p As Double, ByVal q As Double, ByVal t As Double) As Integer
        ' Shifted hues can fall outside 0 to 1, so they are wrapped back onto the circle.
        If t < 0 Then t += 1
        If t > 1 Then t -= 1
        Dim value As Double
        If t < 1 / 6 Then
            value = p + (q - p) * 6 * t
        ElseIf t < 1 / 2 Then
            value = q
        ElseIf t < 2 / 3 Then
            value = p + (q - p) * (2 / 3 - t) * 6
        Else
            value = p
        End If
        Return CInt(Math.Round(value * 255))
    End Function
End Class
