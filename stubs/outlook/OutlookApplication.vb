' Stand-in for Microsoft Outlook, which FormMail drives late-bound with
' CreateObject("Outlook.Application"). There is no COM here: CreateObject makes this class of the
' program by its ProgId. It has only the members FormMail calls. Send writes the mail as an .eml
' file (through System.Net.Mail's pickup directory) into the folder named by the environment
' variable DRAVAVIK_OUTLOOK_DIR (default: the temp folder's "Outlook" subfolder). It sends nothing.
Imports System.Runtime.InteropServices

<ProgId("Outlook.Application"), ComVisible(True)>
Public Class OutlookApplication

    Public Function CreateItem(ByVal itemType As Integer) As OutlookMailItem
        Return New OutlookMailItem
    End Function

    Public Function GetNameSpace(ByVal typ As String) As OutlookNameSpace
        Return New OutlookNameSpace
    End Function
End Class

Public Class OutlookNameSpace
    Public Sub GetDefaultFolder(ByVal folder As Integer)
    End Sub
End Class

Public Class OutlookMailItem
    Public Property Recipients As New OutlookRecipients
    Public Property Attachments As New OutlookAttachments
    Public Property SentOnBehalfOfName As String = ""
    Public Property Subject As String = ""
    Public Property HTMLBody As String = ""
    Public Property ReadReceiptRequested As Boolean

    Public Sub Send()
        Dim ordner As String = Environment.GetEnvironmentVariable("DRAVAVIK_OUTLOOK_DIR")
        If String.IsNullOrEmpty(ordner) Then ordner = IO.Path.Combine(IO.Path.GetTempPath(), "Outlook")
        IO.Directory.CreateDirectory(ordner)
        Using mail As New Net.Mail.MailMessage
            mail.From = New Net.Mail.MailAddress(If(SentOnBehalfOfName <> "", SentOnBehalfOfName, "outlook@localhost"))
            For Each empfänger As String In Recipients.Liste
                mail.To.Add(empfänger)
            Next
            mail.Subject = Subject
            mail.IsBodyHtml = True
            mail.Body = HTMLBody
            For Each pfad As String In Attachments.Liste
                mail.Attachments.Add(New Net.Mail.Attachment(pfad))
            Next
            Dim client As New Net.Mail.SmtpClient With {.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory, .PickupDirectoryLocation = ordner}
            client.Send(mail)
            ' Under Mono, MailMessage.Dispose leaves the attachment files open.
            mail.Attachments.Dispose()
        End Using
    End Sub
End Class

Public Class OutlookRecipients
    Friend ReadOnly Liste As New List(Of String)

    Public Sub Add(ByVal name As String)
        Liste.Add(name)
    End Sub

    Public Sub ResolveAll()
    End Sub
End Class

Public Class OutlookAttachments
    Friend ReadOnly Liste As New List(Of String)

    Public Sub Add(ByVal pfad As String)
        Liste.Add(pfad)
    End Sub
End Class
