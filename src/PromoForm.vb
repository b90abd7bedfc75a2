Public Class FrmMKT
    Dim TabelaEstado As Byte
    Dim Horario1 As Date
    Dim Horario2
    Dim Horario3

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim processo As New System.Diagnostics.Process
        processo.StartInfo.FileName = "http://www.gamestore.example/store2018/ecommerce.aspx?ID=137"
        processo.Start()
    End Sub
    ''' <summary>
    ''' Opens a slip built from fixed values in the browser, with today as the due date.
    ''' </summary>
    Public Sub boleto()
        'Iniciando Dados
        Dim myUrl As String
        'Linha 1
        Dim strStatus As String = "Pendente"
        Dim STRDESCRICAO As String = "Doação de Game Peldavio"
        Dim sSacado As String = "Doação para Joana Exemplo"
        Dim sSacadoCpf As String = "00000000000"
        Dim sSacadoEndereco As String = "www.gamestore.example"
        Dim sSacadoBairro As String = "Centro"
        Dim sSacadoCidade As String = "São Vicente"
        Dim sSacadoCep As String = "00000-000"
        Dim sSacadoUF As String = "SP"
        Dim strValor As String = "9,99"
        Dim strVencimento As String = FormatDateTime(Now(), DateFormat.ShortDate)
        Dim temp As String
        Dim dia As String
        Dim mes As String
        Dim ano As String
        'nosso numero
        temp = "3"
        mes = Format(Now(), "MM")
        ano = Format(Now(), "yy")
        Dim varnossonumero As String = temp & mes & ano

        ' This is "3" followed by the nosso número, so month 07 of a year ending in 24 gives
        ' "330724".
        Dim srtnossonumeromenosum = "3" & temp & mes & ano

        Dim strNossoNumero As String = temp & mes & ano
        Dim strDocNumero As String = "3" & temp & mes & ano
        Dim sBeneficiario As String = "Banco Bradesco S.A."
        Dim strcodbanco As String = "237"
        Dim sInstrucoes1 As String = "Donativo para Desenvolvimento de Games"

        'Linha2
        Dim sCNPJCPF As String = "00000000000"
        Dim sBeneficiarioDescricao As String = "Peldavio Solution - Desenvolvimento de Software"

        'Linha3
        Dim strAgencia As String = "0000"
        Dim strConta As String = "0000000"
        Dim Digccc1 As String = "5"
        Dim DigAg As String = "2"
        Dim strCarteira As String = "06"
        Dim strdatas = FormatDateTime(Now(), DateFormat.ShortDate)
        Dim strdataVencimento As String
        Dim dia1 As String
        Dim mes1 As String
        Dim ano1 As String
        ' Day, month and year are taken apart from today's date, whatever the short date format.
        dia1 = Format(Now(), "dd")
        mes1 = Format(Now(), "MM")
        ano1 = Format(Now(), "yyyy")

        myUrl = "http://boletoonline2.gamestore.example/Bancos/bradesco.aspx?vncdia=" & dia1 & "&vncMes=" & mes1 & "&ano=" & ano1 & "&CNPJ=" & sCNPJCPF & "&RazaoSocial=" & sBeneficiarioDescricao & "&Agencia=" & strAgencia & "&DigAg=" & DigAg & "&Conta=" & strConta & "&DigCC=" & Digccc1 & "&sSacadoCpf=" & sSacadoCpf & "&sSacado=" & sSacado & "&sSacadoEndereco=" & sSacadoEndereco & "&sSacadoBairro=" & sSacadoBairro & "&sSacadoCidade=" & sSacadoCidade & "&sSacadoCep=" & sSacadoCep & "&sSacadoUF=" & sSacadoUF & "&sNossoNumero=" & srtnossonumeromenosum & "&sNumeroDocumento=" & strDocNumero & "&sValorBoleto=" & strValor & "&StrCarteira=" & strCarteira & "&sdescricao=" & STRDESCRICAO & ""
        Process.Start(myUrl)



    End Sub


    Private Sub FrmMKT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Enabled = True 'ativando o timer
        ' Each tick takes one displayed second off, so "00:01:00" reaches zero after 60 ticks,
        ' which at 100 ms is 60 × 100 = 6000 ms.
        Timer1.Interval = 100 'Ajustando o intervalo do timer
        Label1.Text = "00:01:00" 'Mostrando o horário inicial do countdown 
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The end test compares text, so the label is always written as 24-hour "HH:mm:ss".
        If Label1.Text = "00:00:00" Then 'Se o Countdown tiver chegado ao fim
            ' The timer is stopped before the game opens so that later ticks do not open it again.
            Timer1.Enabled = False ' Desativa o Timer
            Solitaire.tamanho()
            Solitaire.Show()
        Else ' se o Countdown não tiver chegado ao fim
            ' The label text holds the countdown state: it is parsed back as a time, one second is
            ' taken off, and it is written back as 24-hour "HH:mm:ss" with colons in any culture.
            Label1.Text = Format(DateAdd(DateInterval.Second, -1, Date.Parse(Label1.Text)), "HH\:mm\:ss")
        End If
    End Sub


    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Dim processo As New System.Diagnostics.Process
        processo.StartInfo.FileName = "http://www.gamestore.example/store2018/ecommerce.aspx?ID=137"
        processo.Start()
    End Sub
End Class
