Imports MySqlConnector

''' <summary>
''' Every test starts with Limpar, so settings and forms never carry over from an earlier test; rows
''' in the sessao table do, since nothing here deletes them.
''' </summary>
Public Class AberturaTestes

    ''' <summary>
    ''' Counts sessao rows for one name through the same connection string the game uses, so it sees
    ''' what the registration wrote.
    ''' </summary>
    Function SessoesGravadas(nome As String) As Integer
        Using conexao As New MySqlConnection(My.Settings.ConexaoBanco)
            conexao.Open()
            Dim comando As New MySqlCommand("SELECT COUNT(*) FROM sessao WHERE nome = @nome", conexao)
            comando.Parameters.AddWithValue("@nome", nome)
            Return CInt(comando.ExecuteScalar())
        End Using
    End Function

    <Fact>
    Sub SemNomeMostraCadastroComNomeABarraCorre()
        Limpar()
        Dim abertura = My.Forms.RegistrationForm
        abertura.Show()
        Assert.True(abertura.Panel1.Visible)
        Assert.False(abertura.Timer1.Enabled)

        ' Assigning Nothing to a default form instance disposes it, so the next access builds a
        ' fresh form that reads the new Nome.
        My.Forms.RegistrationForm = Nothing
        My.Settings.Nome = "Fulano"
        abertura = My.Forms.RegistrationForm
        abertura.Show()
        Assert.False(abertura.Panel1.Visible)
        Assert.True(abertura.Timer1.Enabled)
    End Sub

    <Fact>
    Sub CadastroGravaCamposESessaoEIniciaABarra()
        Limpar()
        ' The random suffix keeps the row count at exactly 1 even though earlier runs left rows in
        ' the table.
        Dim nome = "Jogador " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim abertura = My.Forms.RegistrationForm
        abertura.Show()
        abertura.txtNome.Text = nome
        abertura.txtCelular.Text = "11987654321"
        abertura.txtMail.Text = "jogador@exemplo.com.br"
        ' An empty title means no message box opened, so the registration passed validation.
        Assert.Equal("", TituloDaMensagem(AddressOf abertura.Button1.PerformClick))

        ' Reloading from the file shows the values were saved, not just held in memory; the eleven
        ' typed digits come back as "(11)98765-4321".
        My.Settings.Reload()
        Assert.Equal({nome, "(11)98765-4321", "jogador@exemplo.com.br"}, {My.Settings.Nome, My.Settings.Telefone, My.Settings.Email})
        Assert.Equal(1, SessoesGravadas(nome))
        Assert.True(abertura.Timer1.Enabled)
    End Sub

    <Fact>
    Sub CadastroSemCelularPedeTodosOsCampos()
        Limpar()
        Dim abertura = My.Forms.RegistrationForm
        abertura.Show()
        abertura.txtNome.Text = "Fulano"
        abertura.txtMail.Text = "fulano@exemplo.com.br"
        ' Without the phone, a box titled "Validação" is expected, and neither Nome nor the timer
        ' changes.
        Assert.Equal("Validação", TituloDaMensagem(AddressOf abertura.Button1.PerformClick))
        Assert.Equal("", My.Settings.Nome)
        Assert.False(abertura.Timer1.Enabled)
    End Sub

    <Fact>
    Sub SessaoSemServidorDevolveFalse()
        Limpar()
        ' Port=1 is appended after the configured port, and the test expects no server there, so
        ' the MySqlException is caught and False returned; the next Limpar reloads this change
        ' away.
        My.Settings("ConexaoBanco") &= ";Port=1"
        Assert.False(New configuracao().CadastraSessaoChat("Site", "Fulano", Today, "True", "EmpresaExemplo", "PacienciaClassica", "1", "00000"))
    End Sub

    <Fact>
    Sub GravaDataGuardaAValidadeUmaVezEAbreAPromocao()
        Limpar()
        Dim validade = FormatDateTime(Today.AddDays(5), DateFormat.ShortDate)
        My.Forms.RegistrationForm.GravaData()
        My.Settings.Reload()
        Assert.Equal(validade, My.Settings.tempo)
        Assert.True(My.Forms.FrmMKT.Visible)
        Assert.Equal(validade, My.Forms.FrmMKT.lbldataEx.Text)

        ' With tempo already set, a second call must show the stored date rather than compute a
        ' new one.
        My.Settings.tempo = "01/01/2030"
        My.Forms.RegistrationForm.GravaData()
        Assert.Equal("01/01/2030", My.Forms.FrmMKT.lbldataEx.Text)
    End Sub

    <Fact>
    Sub GravaDataComOutraChaveAbreOJogo()
        Limpar()
        My.Settings.Chave = "Sim"
        My.Forms.RegistrationForm.GravaData()
        Assert.True(My.Forms.Solitaire.Visible)
        Assert.False(My.Forms.FrmMKT.Visible)
    End Sub

    ' Em en-US a hora longa tem 12 horas ("12:00:59 AM"): a contagem tem de chegar a zero assim mesmo.
    <Theory>
    <InlineData("pt-BR")>
    <InlineData("en-US")>
    Sub PromocaoContaUmMinutoEAbreOJogo(cultura As String)
        Limpar()
        ' The culture is restored in Finally, so a failed assertion cannot leave later tests
        ' running in another culture.
        Dim anterior = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(cultura)
        Try
            Dim promocao = My.Forms.FrmMKT
            promocao.Show()
            Assert.Equal("00:01:00", promocao.Label1.Text)
            ' EsperarAte pumps messages so the form's timer can tick; 15 seconds is only an upper
            ' bound.
            EsperarAte(Function() Not promocao.Timer1.Enabled, 15)
            Assert.Equal("00:00:00", promocao.Label1.Text)
            Assert.True(My.Forms.Solitaire.Visible)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = anterior
        End Try
    End Sub
End Class
