Imports System.Configuration
Imports System.IO
Imports System.Net.Mail

' Email.Send chega aqui pelo namespace InovarServices.EMAIL (Imports InovarServices).
Namespace InovarServices.EMAIL

    ' O correio do programa: cada mensagem fica como ficheiro .eml na pasta da definição PastaCorreio.
    Public Module Email
        Public Sub Send(assunto As String, corpo As String, destinatario As String)
            Dim pasta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("PastaCorreio"))
            Directory.CreateDirectory(pasta)
            Using m As New MailMessage("inovar-efa@localhost", destinatario, assunto, corpo), s As New SmtpClient With {.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory, .PickupDirectoryLocation = pasta}
                s.Send(m)
            End Using
        End Sub
    End Module

End Namespace
