''' <summary>
''' Controllo IBAN (formato del paese e codice di controllo mod-97, ISO 13616) tramite IbanNet.
''' </summary>
Public Class CheckIban

    Private Shared ReadOnly Validatore As New IbanNet.IbanValidator()

    Public Shared Function ValidateIBAN(ByVal Iban As String) As Boolean
        If Iban Is Nothing OrElse Trim(Iban) = "" Then Return False
        Return Validatore.Validate(Replace(Trim(Iban), " ", "")).IsValid
    End Function

End Class
