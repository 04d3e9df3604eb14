''' <summary>Centimetres into the other units the forms show, rounded to the given decimals.</summary>
Module Mod單位轉換
    ''' <summary>Inches of 2.54 cm.</summary>
    Public Function 公分轉英吋(ByVal cm As Double, ByVal Decimals As Integer) As Double
        Return Math.Round(cm / 2.54, Decimals)
    End Function

    ''' <summary>Taiwanese 寸, 1 寸 = 100/33 cm.</summary>
    Public Function 公分轉台寸(ByVal cm As Double, ByVal Decimals As Integer) As Double
        Return Math.Round(cm * 33 / 100, Decimals)
    End Function
End Module
