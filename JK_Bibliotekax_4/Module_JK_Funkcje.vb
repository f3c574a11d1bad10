Public Module Module_JK_Funkcje

    ''' <summary>
    ''' Mniejsza z dwóch wartości.
    ''' </summary>
    Public Function JK_MIN(a As Double, b As Double) As Double
        Return Math.Min(a, b)
    End Function

End Module
