''' <summary>
''' Rounds scaled amounts half to even and checks numeric text using invariant culture.
''' </summary>
Module modFibrgest
    Function BRound(ByVal X As Double, Optional ByVal Factor As Double = 1) As Double   ' Rounds to the nearest EVEN number
        Dim XInt As Double
        Dim XTmp As Double
        XTmp = X * Factor
        ' Rounds half away from zero; an exact .5 then moves an odd result back toward zero, e.g.
        ' 2.5 becomes 3, then 2.
        XInt = Fix(XTmp + 0.5 * Math.Sign(X))
        If XTmp - Int(XTmp) = 0.5 Then
            If XInt / 2 <> Int(XInt / 2) Then XInt -= Math.Sign(X)
        End If

        BRound = XInt / Factor
    End Function
    Function IsNumeric(ByVal X As String) As Boolean
        Dim Tmp As Double
        ' Allows a sign and surrounding spaces, but not a decimal point.
        IsNumeric = Double.TryParse(X, Globalization.NumberStyles.Integer, Globalization.NumberFormatInfo.InvariantInfo, Tmp)
    End Function
    Function IsDecimalNbr(ByVal X As String) As Boolean
        Dim Tmp As Double
        ' Only a decimal point is allowed, so "-1.5" or " 3" fails.
        IsDecimalNbr = Double.TryParse(X, Globalization.NumberStyles.AllowDecimalPoint, Globalization.NumberFormatInfo.InvariantInfo, Tmp)
    End Function
End Module
