' Runs Email.exe against an Email.ini written in a fresh home and checks the MIME draft it leaves
' under MAPI\Bozze: the recipient, the encoded subject, the body and the attachment, the last two
' decoded through Decodifica. With no Email.ini the program must still exit with 0.
' Form1.InserisciInvio is also called directly to check how it converts line breaks.
Imports System.Text

Public Class EmailTests

    Private Shared Function Decodifica(ByVal base64 As String) As String
        Return Encoding.UTF8.GetString(Convert.FromBase64String(base64.Replace(vbCrLf, "")))
    End Function

    <Fact>
    Public Sub ComponeLaMailDaEmailIniComeLaPreparaBelneNix()
        Dim home As String = NuovaHome()
        Dim allegato As String = Path.Combine(home, "Fattura N° 12.pdf")
        File.WriteAllText(allegato, "%PDF prova")
        Directory.CreateDirectory(AppData(home, "BelneNix"))
        ' The body marks each line break with %0D; the body assertion below expects each one to
        ' come out as CRLF.
        File.WriteAllText(AppData(home, "BelneNix", "Email.ini"),
            "[Configurazioni]" & vbCrLf &
            "Email=mario.rossi@example.com" & vbCrLf &
            "PercorsoFile=" & allegato & vbCrLf &
            "CorpoEmail=Gentile cliente,%0Din allegato la fattura.%0DSaluti" & vbCrLf &
            "OggettoEmail=Fattura N° 12" & vbCrLf)

        Assert.Equal(0, Avvia("Email.exe", "1", home))

        Dim eml As String = File.ReadAllText(Directory.GetFiles(AppData(home, "MAPI", "Bozze"), "*.eml").Single())
        Assert.Contains("To: mario.rossi@example.com", eml)
        Assert.Contains("Subject: =?utf-8?B?" & Convert.ToBase64String(Encoding.UTF8.GetBytes("Fattura N° 12")) & "?=", eml)
        ' Split on blank lines, the third and fourth pieces begin with the base64 body and the
        ' base64 attachment. Base64 contains no '-', so cutting at the first '-' removes the MIME
        ' boundary that follows each one.
        Dim parti() As String = eml.Split(New String() {vbCrLf & vbCrLf}, StringSplitOptions.None)
        Assert.Equal("Gentile cliente," & vbCrLf & "in allegato la fattura." & vbCrLf & "Saluti", Decodifica(parti(2).Split("-"c)(0)))
        Assert.Contains("filename=""Fattura N° 12.pdf""", eml)
        Assert.Equal("%PDF prova", Decodifica(parti(3).Split("-"c)(0)))
    End Sub

    <Fact>
    Public Sub SenzaEmailIniTerminaInSilenzio()
        Assert.Equal(0, Avvia("Email.exe", "1", NuovaHome()))
    End Sub

    <Fact>
    Public Sub InserisciInvioSostituisceOgniCodiceConUnACapo()
        Using f As New Email.Form1()
            ' Each complete %0D becomes CRLF, so %0D%0D gives two line breaks. The trailing %0 has
            ' no D, so it stays as text.
            Assert.Equal("A" & vbCrLf & vbCrLf & "B" & vbCrLf & "C%0", f.InserisciInvio("A%0D%0DB%0DC%0"))
        End Using
    End Sub

End Class
