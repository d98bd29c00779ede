' Stand-in for the MAPI ActiveX controls (AxMSMAPI.AxMAPISession, AxMSMAPI.AxMAPIMessages) through which
' Email.exe hands a message to the user's mail client. There is no mail client or COM here, so the
' controls derive from Control (AxHost can't be shown under Mono) and keep only the members Email calls.
' The mail client is the host: Send hands it the composed message, which this stand-in writes as an
' unsent .eml draft (to, subject, body, attachment) into the folder named by the appSettings key
' "CartellaPostaMAPI" of the program's config (default: %APPDATA%\MAPI\Bozze).
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Namespace AxMSMAPI

    Public Class AxMAPISession
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Shared m_UltimaSessione As Integer

        Public Property OcxState As AxHost.State
        Public Property SessionID As Integer

        Public Sub SignOn()
            m_UltimaSessione += 1
            SessionID = m_UltimaSessione
        End Sub

        Public Sub SignOff()
            SessionID = 0
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AxMAPIMessages
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property SessionID As Integer
        Public Property MsgSubject As String = ""
        Public Property MsgNoteText As String = ""
        Public Property RecipAddress As String = ""
        Public Property AttachmentPathName As String = ""

        ''' <summary>Starts a new, empty message in the compose buffer.</summary>
        Public Sub Compose()
            MsgSubject = ""
            MsgNoteText = ""
            RecipAddress = ""
            AttachmentPathName = ""
        End Sub

        ''' <summary>Hands the composed message to the mail client (here: a draft .eml in the client's folder).
        ''' vDialog = True: the client opens it for the user to review and send, so it is marked unsent.</summary>
        Public Sub Send(ByVal vDialog As Object)
            Dim cartella As String = System.Configuration.ConfigurationManager.AppSettings("CartellaPostaMAPI")
            If String.IsNullOrEmpty(cartella) Then
                cartella = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "MAPI", "Bozze")
            End If
            Directory.CreateDirectory(cartella)
            Dim separatore As String = "----=_MAPI_" & Guid.NewGuid().ToString("N")
            Dim eml As New StringBuilder()
            If CBool(vDialog) Then eml.Append("X-Unsent: 1" & vbCrLf)
            eml.Append("To: " & RecipAddress & vbCrLf)
            eml.Append("Subject: =?utf-8?B?" & Convert.ToBase64String(Encoding.UTF8.GetBytes(MsgSubject)) & "?=" & vbCrLf)
            eml.Append("Date: " & DateTime.Now.ToString("r") & vbCrLf)
            eml.Append("MIME-Version: 1.0" & vbCrLf)
            eml.Append("Content-Type: multipart/mixed; boundary=""" & separatore & """" & vbCrLf & vbCrLf)
            eml.Append("--" & separatore & vbCrLf)
            eml.Append("Content-Type: text/plain; charset=utf-8" & vbCrLf)
            eml.Append("Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf)
            eml.Append(Convert.ToBase64String(Encoding.UTF8.GetBytes(MsgNoteText), Base64FormattingOptions.InsertLineBreaks) & vbCrLf)
            If AttachmentPathName <> "" Then
                eml.Append("--" & separatore & vbCrLf)
                eml.Append("Content-Type: application/octet-stream; name=""" & Path.GetFileName(AttachmentPathName) & """" & vbCrLf)
                eml.Append("Content-Disposition: attachment; filename=""" & Path.GetFileName(AttachmentPathName) & """" & vbCrLf)
                eml.Append("Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf)
                eml.Append(Convert.ToBase64String(File.ReadAllBytes(AttachmentPathName), Base64FormattingOptions.InsertLineBreaks) & vbCrLf)
            End If
            eml.Append("--" & separatore & "--" & vbCrLf)
            File.WriteAllText(Path.Combine(cartella, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & ".eml"), eml.ToString(), New UTF8Encoding(False))
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
