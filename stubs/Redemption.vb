' Stand-in for Redemption, the Windows COM library for Outlook's MAPI that Form1 converts with,
' which can't be had here. It holds only the members that Form1 calls: the .msg file is read
' with MsgReader and saved as an RFC 822 / MIME message with MimeKit.
Namespace Redemption

    Public Enum rdoSaveAsType
        olRFC822
    End Enum

    Public Class RDOSession
        ' There is no MAPI profile to log on to here.
        Public Sub Logon()
        End Sub

        ' A missing file, or one that isn't a .msg, ends in the exception that MsgReader throws.
        Public Function GetMessageFromMsgFile(ByVal FileName As String, ByVal CreateNew As Boolean) As RDOMail
            Return New RDOMail(New Storage.Message(New MemoryStream(File.ReadAllBytes(FileName))))
        End Function
    End Class

    Public Class RDOMail
        Private ReadOnly msg As Storage.Message

        Friend Sub New(ByVal msg As Storage.Message)
            Me.msg = msg
        End Sub

        Public Sub SaveAs(ByVal Path As String, ByVal Type As rdoSaveAsType)
            Dim mime As New MimeMessage()
            If msg.Sender IsNot Nothing Then mime.From.Add(New MailboxAddress(msg.Sender.DisplayName, msg.Sender.Email))
            For Each r As Storage.Recipient In msg.Recipients
                Select Case r.Type
                    Case RecipientType.Cc
                        mime.Cc.Add(New MailboxAddress(r.DisplayName, r.Email))
                    Case RecipientType.Bcc
                        mime.Bcc.Add(New MailboxAddress(r.DisplayName, r.Email))
                    Case Else
                        mime.To.Add(New MailboxAddress(r.DisplayName, r.Email))
                End Select
            Next
            mime.Subject = msg.Subject
            If msg.SentOn.HasValue Then mime.Date = msg.SentOn.Value
            Dim body As New BodyBuilder With {.TextBody = msg.BodyText, .HtmlBody = msg.BodyHtml}
            For Each a As Storage.Attachment In msg.Attachments.OfType(Of Storage.Attachment)()
                body.Attachments.Add(a.FileName, a.Data)
            Next
            mime.Body = body.ToMessageBody()
            mime.WriteTo(Path)
        End Sub
    End Class

End Namespace
