' Reads mail settings from INI files, hands a prepared message to the MAPI mail client, then ends
' the program. Form1_Load reads the software name from Parametri.ini beside the executable,
' falling back to Sollerix, and uses it to find Email.ini under the user's application-data
' folder. LeggiSuIni wraps GetPrivateProfileString for every read, and InserisciInvio turns %0D
' markers in the stored body into line breaks before composing.
Imports System.IO
Public Class Form1

    ''{========================================================================
    ''{----------- DICHIARAZIONI DELLE FUNZIONI DELLA DLL PER LE VARIABILI INI
    Private Declare Auto Function GetPrivateProfileString Lib "kernel32.dll" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Dim g_NomeSoftware As String

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failing step, such as a missing INI file or an unavailable MAPI session, is skipped
        ' and execution goes on with the next line.
        On Error Resume Next
        g_NomeSoftware = LeggiSuIni(My.Application.Info.DirectoryPath & "\Parametri.ini", "Generali", "NomeSoftware")
        If g_NomeSoftware = "" Then
            g_NomeSoftware = "Sollerix"
        End If
        Dim m_StmIni As String = Environment.GetFolderPath _
            (Environment.SpecialFolder.ApplicationData) & "\" & g_NomeSoftware & "\Email.ini"
        Dim EmailTo As String = LeggiSuIni(m_StmIni, "Configurazioni", "Email")
        Dim PercorsoFile As String = LeggiSuIni(m_StmIni, "Configurazioni", "PercorsoFile")
        Dim CorpoEmail As String = LeggiSuIni(m_StmIni, "Configurazioni", "CorpoEmail")
        Dim OggettoEmail As String = LeggiSuIni(m_StmIni, "Configurazioni", "OggettoEmail")

        CorpoEmail = InserisciInvio(CorpoEmail)

        ' The session must be signed on before its SessionID is copied to the message control, and
        ' Compose needs that ID to start a message.
        MAPISession.SignOn()
        MAPIMessage.SessionID = MAPISession.SessionID

        MAPIMessage.Compose()

        With MAPIMessage
            .MsgSubject = OggettoEmail
            .MsgNoteText = CorpoEmail
            If EmailTo <> "" Then
                .RecipAddress = EmailTo
            End If
            If PercorsoFile <> "" Then
                .AttachmentPathName = PercorsoFile
            End If
            .Send(True)
        End With

        MAPIMessage.Focus()
        MAPISession.SignOff()
        ' The End statement that follows terminates the whole application, so the form never stays
        ' open after sending.
        TextBox1.Focus()
        End
        On Error GoTo 0
    End Sub
    Function InserisciInvio(ByVal TestoTMP As String) As String
        Dim i As Integer
        InserisciInvio = ""
        ' Rescans until no marker remains; for "a%0Db" at i = 2 the text becomes "a", then CR LF,
        ' then the one remaining character "b".
        Do While TestoTMP Like "*%0D*"
            For i = 1 To Len(TestoTMP)
                If Mid(TestoTMP, i, 3) = "%0D" Then
                    TestoTMP = Microsoft.VisualBasic.Left(TestoTMP, i - 1) + Chr(13) + Chr(10) + Mid(TestoTMP, i + 3, Len(TestoTMP) - i - 3 + 1)
                End If
            Next i
        Loop
        InserisciInvio = TestoTMP

    End Function
    Public Function LeggiSuIni(ByVal Filename As String, ByVal Section As String, _
       ByVal Key As String, Optional ByVal lpDefault As String = "", Optional ByVal bRaiseError As Boolean = False) As String

        Dim sRet As String
        Dim nRet As Integer

        ' Allocate space for the return string
        sRet = New String(" "c, 255)

        ' Get the private profile INI string
        nRet = GetPrivateProfileString(Section, Key, lpDefault, _
          sRet, sRet.Length, Filename)

        ' Return the value from the function
        If nRet = 0 AndAlso bRaiseError Then
            If Not File.Exists(Filename) Then
                Throw New Exception("Impossibile trovare il file " & Filename)
            Else
                Throw New Exception("Impossibile eseguire l'operazione: la sezione o la chiave sono errate " & _
                  "oppure l'accesso al file non è consentito")
            End If
        Else
            ' nRet is the count of characters copied into the 255-space buffer, so the trailing
            ' padding is cut off.
            Return sRet.Substring(0, nRet)
        End If

    End Function
End Class
