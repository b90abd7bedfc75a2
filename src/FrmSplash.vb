' A splash form that collects a name, e-mail and phone number and then opens the next form.
' Button1 checks the fields, saves them to My.Settings, and e-mails them as an HTML notice when a
' connectivity probe succeeds. It then registers a session through configuracao and starts Timer1.
' Each tick advances the progress bar. When the bar reaches 100, GravaData runs once: it records
' the trial date on first use and shows FrmMKT or Solitaire depending on the Chave setting.
Imports System.Net.Mail
Imports System.Net
Imports System.Text

Public Class FrmSplash

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Starting from 0, twenty ticks of 5 reach exactly 100. The inner test then calls
        ' GravaData once, and after that the outer test stops any further steps.
        If ProgressBar1.Value < 100 Then
            ProgressBar1.Value += 5
            If ProgressBar1.Value = 100 Then
                GravaData()
            End If
        End If

    End Sub

    Sub GravaData() 'funçao que altera tempo de valida e-mail
        Dim dataAtual As Date = FormatDateTime(Now, DateFormat.ShortDate)

        Me.lbldataEx.Text = ""

        ' An empty tempo means no date has been stored yet. The value written is a short date five
        ' days ahead, so a first run on the 10th stores the 15th. Later runs keep that first
        ' value.
        If My.Settings.tempo = "" Then
            Dim data As Object = DateTime.Now.AddDays(5)

            data = FormatDateTime(data, DateFormat.ShortDate)

            My.Settings.tempo = data
            My.Settings.Save()
            My.Settings.Reload()


        End If

        ' Only the exact text "Nao" opens FrmMKT. Any other value, including an empty one, opens
        ' Solitaire.
        If My.Settings.Chave = "Nao" Then
            FrmMKT.Show()
        Else
            Solitaire.Show()
        End If

        Me.lbldataEx.Text = My.Settings.tempo
        ' FrmMKT's default instance gets the date even when Solitaire was the form shown.
        FrmMKT.lbldataEx.Text = My.Settings.tempo


    End Sub


    Private Sub FrmSplash_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim conf As New configuracao
        ' All three fields must be filled before anything is saved or sent; the phone mask's
        ' literals keep txtCelular.Text from ever being empty, so its digits are tested.
        If txtNome.Text = "" Or txtMail.Text = "" Or Not txtCelular.MaskFull Then
            MsgBox("Preencha todos os Campos para acessar o game", vbExclamation, "Validação")
        Else
            ' Settings are saved only after validation passes, so a rejected click changes
            ' nothing.
            My.Settings.Nome = txtNome.Text
            My.Settings.Telefone = txtCelular.Text
            My.Settings.Email = txtMail.Text
            My.Settings.Save()
            My.Settings.Reload()

            ' The send runs before the session is registered. Send errors are caught inside
            ' disparaEmail, so the steps below still run.
            disparaEmail()

            Dim _dataAtual As Date = FormatDateTime(Now, DateFormat.ShortDate)
            ' Today's date and fixed values are passed. The timer is enabled whatever the returned
            ' flag holds.
            Dim sessaoGravada As Boolean = conf.CadastraSessaoChat("Site", txtNome.Text, _dataAtual, "True", "Peldavio", "PacienciaClassica", "1", "00000")
            Timer1.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Builds an HTML message from the current text boxes, not from the saved settings. The sender
    ''' and recipient are the same mailbox, and SMTP credentials come from My.Settings.
    ''' </summary>
    Sub disparaEmail()

        Dim functions As New configuracao
        Dim de, para As String
        Dim chave As String = "1"

        Dim expressaoEmail As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"

        ' Inicializando a classe de mensagem
        Dim mail As New MailMessage()

        ' Inicializando as informações do remetendo e do destinatário
        Dim nome As String = txtNome.Text
        Dim email As String = txtMail.Text
        Dim tel As String = txtCelular.Text


        para = ""
        Dim telefone As String = ""
        Dim rodape As String = "http://www.empresa.example/mailbag/rodape.png"
        Dim cabecalho As String = "http://www.empresa.example/toponews/news.jpg"

        ' Informando a regasão pt-br, que contempla o cadastro de ç
        mail.SubjectEncoding = Encoding.GetEncoding("ISO-8859-1")
        ' ISO-8859-1 lets accented Portuguese characters in the subject and body be encoded.
        mail.BodyEncoding = Encoding.GetEncoding("ISO-8859-1")

        ' Inicializando o remetente e adicionando o destinatário
        mail.From = New MailAddress("contato@empresa.example")
        mail.To.Add(New MailAddress("contato@empresa.example"))
        mail.Subject = "Usuario ComerSYS - Teste 5 dias"
        mail.IsBodyHtml = True

        ' Construindo o corpo da tag
        mail.Body = "<html>" & _
        "<head>" & vbTab & "<title>Untitled</title>" & _
        "</head>" & _
        "<body bgcolor=Black>" & _
        "<table width=790 align= center " & _
        " cellspacing= 0 " & _
        " cellpadding= 0 " & _
        " border= 0 >" & _
        "<tr>" & _
                       vbTab & "<td align= center bgcolor=white width=90%><Font face=verdana size=2><h1>Cliente usando Paciencia Classica <br></FONT></h1><Font face=verdana size=1></FONT><br><br></td>" & _
        "</tr>" & _
            "<tr>" & _
                           vbTab & "<td bgcolor=white width=90%><Font face=verdana size=1>Nome Cliente: " + nome + "</td>" & _
            "</tr>" & _
            "<tr>" & _
                           vbTab & "<td bgcolor=white width=90%><Font face=verdana size=1>telefone Cliente: " + txtCelular.Text + "</td>" & _
            "</tr>" & _
            "<tr>" & _
                           vbTab & "<td bgcolor=white width=90%><Font face=verdana size=1>E-mail: " + txtMail.Text + "</td>" & _
            "</tr>" & _
                       "<tr>" & _
                           vbTab & "<td bgcolor=white width=90%><Font face=verdana size=1><br><br></tr>" & _
            "</table>" & _
            "</body>" & _
            "</html>"
        ' Confguração SMTP
        Dim smtp As New SmtpClient()
        smtp.Host = "smtp.empresa.example"
        smtp.Port = 587
        ' With port 587, EnableSsl makes SmtpClient upgrade the connection through STARTTLS.
        smtp.EnableSsl = True
        Dim SUsuario As New NetworkCredential(My.Settings.SmtpUsuario, My.Settings.SmtpSenha) 'o usuario de email e a senha do servidor onde voce hospedou o email de contato. o seu host de email
        smtp.Credentials = SUsuario

        ' Realizando o envio

        If ExisteConexaoInternet() Then


            ' The send is tried only when the probe answers. Any exception from Send is caught and
            ' ignored, and the Finally block disposes both the client and the message.
            Try
                smtp.Send(mail)
            Catch ex As Exception

            Finally
                smtp.Dispose()
                mail.Dispose()
            End Try

        Else

        End If


    End Sub


    ''' <summary>
    ''' Returns True only when GetResponse on a fixed public web address completes. Any exception,
    ''' including WebException raised for an HTTP error status, yields False.
    ''' </summary>
    Public Function ExisteConexaoInternet() As Boolean

        Dim webRequest As Net.WebRequest
        Dim webResponse As Net.WebResponse
        Dim enderecoWeb As Uri
        enderecoWeb = New Uri("http://www.google.com.br") 'endereço que você deseja testar
        webRequest = Net.WebRequest.Create(enderecoWeb)

        Try
            webResponse = webRequest.GetResponse()
            webResponse.Close()
            webRequest = Nothing
            ' Assigning to the function name sets the value returned when the function ends.
            ExisteConexaoInternet = True
        Catch ex As Exception
            webRequest = Nothing
            ExisteConexaoInternet = False
        End Try

    End Function


End Class
