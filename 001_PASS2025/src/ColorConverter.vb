''' <summary>
''' Converts between System.Drawing.Color channels and integer hue, saturation and lightness values,
''' each on a scale set by ConstantKeyValue(270). HslToColor normalizes its three inputs and derives
''' an upper and a lower bound from lightness and saturation. It then asks HueToChannel for red,
''' green and blue at the hue shifted forward, unshifted and shifted back by ConstantKeyValue(636).
''' ColorToHsl works the other way, from the largest and smallest channel, and ToPercentScale maps a
''' single integer onto the same scale.
''' </summary>
Module ColorConverter
    Public Structure ColorComponents
        Dim A, H, S, L, R, G, B As Integer
    End Structure
    ''' <summary>
    ''' ColorToHsl returns this structure, and its fields hold values already rounded or floored to
    ''' integers.
    ''' </summary>
    Public Structure HslColor
        Dim H, S, L As Integer
    End Structure
    Public DefaultColor As Color = Color.Coral
    Public ColorSteps As Integer = ConstantTable2.ConstantHashValue(8)
    Public Function HslToColor(hue As Double, saturation As Double, lightness As Double) As System.Drawing.Color
        Dim upper, lower As Double
        Dim red, green, blue As Long
        hue = hue / ConstantTable2.ConstantKeyValue(270)
        saturation = saturation / ConstantTable2.ConstantKeyValue(270)
        lightness = lightness / ConstantTable2.ConstantKeyValue(270)
        upper = ConstantTable2.ConstantKeyValue(5)
        ' The upper bound uses one formula when lightness is at or below ConstantKeyValue(11) and
        ' another above it. The next line places lower so that lower plus upper always equals
        ' lightness times ConstantKeyValue(8).
        If lightness <= ConstantTable2.ConstantKeyValue(11) Then
            upper = lightness * (saturation + ConstantTable2.ConstantKeyValue(0))
        Else
            upper = lightness + saturation - lightness * saturation
        End If
        lower = lightness * ConstantTable2.ConstantKeyValue(8) - upper
        ' All three channels share the same lower and upper bounds, and only the hue offset
        ' differs between them; HueToChannel wraps an offset hue that leaves its range.
        red = HueToChannel(lower, upper, hue + ConstantTable2.ConstantKeyValue(636))
        green = HueToChannel(lower, upper, hue)
        blue = HueToChannel(lower, upper, hue - ConstantTable2.ConstantKeyValue(636))
        HslToColor = System.Drawing.Color.FromArgb(CInt(red), CInt(green), CInt(blue))
    End Function
    Public Function HueToChannel(lower As Double, upper As Double, hue As Double) As Long
        Dim value As Double
        Dim channel As Integer
        ' A single add or subtract brings hue back between ConstantKeyValue(5) and
        ' ConstantKeyValue(0), so a hue more than one range width outside stays outside.
        If hue < ConstantTable2.ConstantKeyValue(5) Then hue = hue + ConstantTable2.ConstantKeyValue(0)
        If hue > ConstantTable2.ConstantKeyValue(0) Then hue = hue - ConstantTable2.ConstantKeyValue(0)
        ' The nested tests compare hue times ConstantKeyValue(14), ConstantKeyValue(8) and
        ' ConstantKeyValue(51) to split the range into four pieces: a ramp rising from lower
        ' toward upper, a flat stretch at upper, a ramp falling as hue grows, and lower for the
        ' rest.
        If hue * ConstantTable2.ConstantKeyValue(14) < ConstantTable2.ConstantKeyValue(0) Then
            value = lower + (upper - lower) * hue * ConstantTable2.ConstantKeyValue(14)
        Else
            If hue * ConstantTable2.ConstantKeyValue(8) < ConstantTable2.ConstantKeyValue(0) Then
                value = upper
            Else
                If hue * ConstantTable2.ConstantKeyValue(51) < ConstantTable2.ConstantKeyValue(8) Then
                    value = lower + (upper - lower) * (ConstantTable2.ConstantKeyValue(637) - hue) * ConstantTable2.ConstantKeyValue(14)
                Else
                    value = lower
                End If
            End If
        End If
        ' CInt rounds half to even after scaling back. The clamp then keeps the channel between
        ' ConstantHashValue(0) and ConstantHashValue(953), even when the ramps overshoot.
        channel = CInt(value * ConstantTable2.ConstantKeyValue(270))
        If channel > ConstantTable2.ConstantHashValue(953) Then channel = ConstantTable2.ConstantHashValue(953)
        If channel < ConstantTable2.ConstantHashValue(0) Then channel = ConstantTable2.ConstantHashValue(0)
        HueToChannel = channel
    End Function
    Public ColorTable() As System.Drawing.Color
    Public Counter As Integer
    Public Function ColorToHsl(red As Double, green As Double, blue As Double) As HslColor
        Dim maxValue, minValue, hue, saturation, lightness, hueScaled As Double
        Dim hueValue, saturationValue, lightnessValue As Long
        red = red / ConstantTable2.ConstantKeyValue(270)
        green = green / ConstantTable2.ConstantKeyValue(270)
        blue = blue / ConstantTable2.ConstantKeyValue(270)
        ' These nested comparisons find the largest channel. On a tie the later channel is taken,
        ' and its value is the same.
        If red > green Then
            If red > blue Then
                maxValue = red
            Else
                maxValue = blue
            End If
        Else
            If green > blue Then
                maxValue = green
            Else
                maxValue = blue
            End If
        End If
        If red < green Then
            If red < blue Then
                minValue = red
            Else
                minValue = blue
            End If
        Else
            If green < blue Then
                minValue = green
            Else
                minValue = blue
            End If
        End If
        lightness = (minValue + maxValue) / ConstantTable2.ConstantKeyValue(8)
        ' Equal channels give both saturation and hue the value ConstantKeyValue(5), which also
        ' keeps the divisions by maxValue minus minValue below from running with a zero spread.
        If maxValue = minValue Then
            saturation = ConstantTable2.ConstantKeyValue(5)
            hue = ConstantTable2.ConstantKeyValue(5)
        Else
            If lightness < ConstantTable2.ConstantKeyValue(11) Then
                saturation = (maxValue - minValue) / (maxValue + minValue)
            Else
                saturation = (maxValue - minValue) / (ConstantTable2.ConstantKeyValue(8) - maxValue - minValue)
            End If
            ' Select Case takes the first matching case, so when red ties for the maximum the red
            ' formula is used even if green or blue is equal to it.
            Select Case maxValue
                Case red
                    hue = (green - blue) / (maxValue - minValue)
                Case green
                    hue = ConstantTable2.ConstantKeyValue(8) + (blue - red) / (maxValue - minValue)
                Case blue
                    hue = ConstantTable2.ConstantKeyValue(50) + (red - green) / (maxValue - minValue)
            End Select
        End If
        ' CLng rounds the scaled hue before integer division by ConstantHashValue(8). A negative
        ' result, which only the red case can give, is raised once by ConstantKeyValue(270).
        hueScaled = CLng(hue * ConstantTable2.ConstantKeyValue(270)) \ ConstantTable2.ConstantHashValue(8)
        If hueScaled < ConstantTable2.ConstantKeyValue(5) Then hueScaled = hueScaled + ConstantTable2.ConstantKeyValue(270)
        hueValue = CLng(Int(hueScaled))
        ' Int rounds toward negative infinity, so saturation and lightness are floored while hue
        ' was rounded.
        saturationValue = CLng(Int(saturation * ConstantTable2.ConstantKeyValue(270)))
        lightnessValue = CLng(Int(lightness * ConstantTable2.ConstantKeyValue(270)))
        ColorToHsl.H = CInt(hueValue)
        ColorToHsl.S = CInt(saturationValue)
        ColorToHsl.L = CInt(lightnessValue)
    End Function
    Public Function ToPercentScale(value As Integer) As Integer
        ToPercentScale = CInt(ConstantTable2.ConstantKeyValue(270) * (ConstantTable2.ConstantKeyValue(0) - value / ConstantTable2.ConstantKeyValue(10)))
    End Function
End Module
