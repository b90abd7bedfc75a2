' Gates the game behind a one-time registration. On load, an empty stored name shows the
' registration panel and stops the timer; otherwise the timer advances a progress bar. Submitting
' the form saves the name, phone and e-mail to the user settings, mails those details as an HTML
' notice, records a session through configuracao, and then starts the timer. When the bar reaches
' 100, GravaData stores an expiry date once and opens FrmMKT or Solitaire depending on the Chave
' setting.
Imports System.Net.Mail
Imports System.Net
Public Class RegistrationForm

    Private Sub RegistrationForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbldataEx.Text = ""
        ' The stored name marks a user as registered: it stays empty until Button1_Click saves it,
        ' so a returning user skips the panel and goes straight to the progress bar.
        If My.Settings.Nome = "" Then
            Panel1.Visible = True
            ' Mono stacks a panel made visible here below the picture, out of sight.
            Panel1.BringToFront()
            Timer1.Enabled = False
            Return
        End If
        Panel1.Visible = False
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If ProgressBar1.Value < 100 Then

            ' Steps of 5 reach exactly 100 after 20 ticks, so the equality test below fires once.
            ' The outer check then stops any further increments, although the timer keeps ticking.
            ProgressBar1.Value += 5

            If ProgressBar1.Value = 100 Then
                GravaData()

            End If

        End If
    End Sub

    Sub GravaData()
        Dim datas As Date
        datas = FormatDateTime(Now, DateFormat.ShortDate)
        lbldataEx.Text = ""
        ' tempo is written only while it is empty, so the date five days after the first finished
        ' load is kept across later runs. For example, a first run on the 10th stores the short
        ' date of the 15th.
        If My.Settings.tempo = "" Then
            Dim tempo As Object
            tempo = DateTime.Now.AddDays(5)
            tempo = FormatDateTime(tempo, DateFormat.ShortDate)
            My.Settings.tempo = tempo
            My.Settings.Save()
            My.Settings.Reload()
        End If
        ' Only the exact text "Nao" routes to FrmMKT; any other value opens Solitaire.
        If My.Settings.Chave = "Nao" Then
            FrmMKT.Show()
        Else
            Solitaire.Show()
        End If

        lbldataEx.Text = My.Settings.tempo
        ' This line reaches FrmMKT through its default instance, whichever form was shown above.
        FrmMKT.lbldataEx.Text = My.Settings.tempo
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim configAcesso As New configuracao
        ' The phone mask's literals keep txtCelular.Text from ever being empty: test the digits.
        If txtNome.Text = "" Or txtMail.Text = "" Or Not txtCelular.MaskFull Then
            MsgBox("Preencha todos os Campos para acessar o game", MsgBoxStyle.Exclamation, "Validação")

        Else
            My.Settings.Nome = txtNome.Text
            My.Settings.Telefone = txtCelular.Text
            My.Settings.Email = txtMail.Text
            My.Settings.Save()
            My.Settings.Reload()

            ' The e-mail goes out before the session is recorded. Because disparaEmail returns
            ' quietly when the connectivity check fails, registration still completes offline.
            disparaEmail()


            Dim datainicio As Date = FormatDateTime(Now, DateFormat.ShortDate)
            Dim sessaoGravada As Boolean

            sessaoGravada = configAcesso.CadastraSessaoChat("Site", txtNome.Text, datainicio, "True", "EmpresaExemplo", "PacienciaClassica", "1", "00000")
            ' Starting the timer sends a new user down the same progress path as a returning one,
            ' ending in GravaData.
            Timer1.Enabled = True

        End If


    End Sub
    Sub disparaEmail()

        Dim x As New configuracao

        Dim idregistro As String = "1"
        Dim msg As New MailMessage
        Dim myRegEx As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim _nome As String = txtNome.Text
        Dim _emailDest As String = txtMail.Text
        Dim tel As String = txtCelular.Text

        Dim conta As String = ""
        Dim html As String = ""

        Dim rodapead As String

        Dim ima As String
        rodapead = "http://www.empresa.example/mailbag/rodape.png"
        ima = "http://www.empresa.example/toponews/news.jpg"

        ' Subject and body are both encoded as ISO-8859-1, which covers the accented Portuguese
        ' text in the message.
        msg.SubjectEncoding = System.Text.Encoding.GetEncoding("ISO-8859-1")
        msg.BodyEncoding = System.Text.Encoding.GetEncoding("ISO-8859-1")
        msg.From = New System.Net.Mail.MailAddress("contato@empresa.example")
        ' Sender and recipient are the same address, so the notice reaches that mailbox rather
        ' than the person who registered.
        msg.To.Add(New System.Net.Mail.MailAddress("contato@empresa.example"))
        msg.Subject = "Usuario ComerSYS - Teste 5 dias"
        msg.IsBodyHtml = True

        msg.Body = "<html><head>" &
            "	<title>Untitled</title>" &
            "</head>" &
            "<body bgcolor=Black>" &
            "<table width=790 align= center  cellspacing= 0  cellpadding= 0  border= 0 > " &
            "<tr>" &
            "	<td align= center bgcolor=white width=90%>" & "<Font face=verdana size=2>" & "<h1>Cliente usando Paciencia Classica <br>" & "</FONT>" & "</h1>" & "<Font face=verdana size=1>" & "</FONT>" & "<br>" & "<br>" & "</td>" &
            "</tr>" &
            "<tr>" &
            "	<td bgcolor=white width=90%>" & "<Font face=verdana size=1>Nome Cliente: " + _nome + "</td>" &
            "</tr>" &
            "<tr>" &
            "	<td bgcolor=white width=90%>" & "<Font face=verdana size=1>telefone Cliente: " & txtCelular.Text & "</td>" &
            "</tr>" &
            "<tr>" &
            "	<td bgcolor=white width=90%>" & "<Font face=verdana size=1>E-mail: " & txtMail.Text & "</td>" &
            "</tr>" &
            "<tr>" &
            "	<td bgcolor=white width=90%>" & "<Font face=verdana size=1>" & "<br>" & "<br>" & "</tr>" &
            "</table>" &
            "</body>" &
            "</html>"

        Dim smtp As SmtpClient = New SmtpClient
        smtp.Host = "smtp.empresa.example" 'Servidor
        smtp.Port = 587
        smtp.EnableSsl = True

        ' The account comes from the application settings (Solitaire.exe.config), not the code.
        Dim nc As New NetworkCredential(My.Settings.SmtpUsuario, My.Settings.SmtpSenha)
        smtp.Credentials = nc


        If ExisteConexaoInternet() Then

            ' Any exception from Send is absorbed here, so registration goes on, and Finally
            ' disposes the client and the message after either outcome.
            Try

                smtp.Send(msg)


            Catch ex As Exception
            Finally
                smtp.Dispose()
                msg.Dispose()
            End Try


            Return

        End If


    End Sub
    ''' <summary>
    ''' Reachability means getting a successful response from one fixed URL. GetResponse throws on a
    ''' DNS failure, a timeout or an HTTP error status, and any such exception makes the function
    ''' return False.
    ''' </summary>
    Function ExisteConexaoInternet() As Boolean
        Dim objUrl As New Uri("http://www.google.com.br")
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUrl)
        Dim objResp As System.Net.WebResponse
        Try
            'Tenta acessar o site do Google
            objResp = objWebReq.GetResponse
            objResp.Close()
            objWebReq = Nothing
            'Retorna verdadeiro caso consiga acessar a Internet
            ExisteConexaoInternet = True
        Catch ex As Exception
            'Se ocorrer um erro é porque não existe conexão com a Internet
            objWebReq = Nothing
            ExisteConexaoInternet = False
        End Try
    End Function
End Class
