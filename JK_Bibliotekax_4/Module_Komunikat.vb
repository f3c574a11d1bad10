Public Module Module_Komunikat

    ''' <summary>
    ''' Komunikat dla użytkownika; znak '|' w tekście zaczyna nowy wiersz.
    ''' </summary>
    Public Sub JK_Komunikat(Optional Par1 As Object = Nothing, Optional Par2 As Object = Nothing, Optional Par3 As Object = Nothing, Optional Tekst As String = "")
        MessageBox.Show(Tekst.Replace("|", vbCrLf), Application.ProductName)
    End Sub

End Module
