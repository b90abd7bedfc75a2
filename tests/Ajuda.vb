' As telas são de Windows Forms: os testes rodam um de cada vez, todos na mesma thread.
<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>

Module Ajuda

    ''' <summary>
    ''' Volta ao estado da primeira execução: apaga o arquivo das configurações do usuário e descarta
    ''' as telas que os testes abriram.
    ''' </summary>
    Sub Limpar()
        ' O Mono guarda o arquivo em <dados locais>/<empresa>/Solitaire.Testes_<evidência>/user.config.
        Dim dados = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        For Each pasta In IO.Directory.GetDirectories(dados).SelectMany(Function(empresa) IO.Directory.GetDirectories(empresa, "Solitaire.Testes_*"))
            IO.File.Delete(IO.Path.Combine(pasta, "user.config"))
        Next
        My.Settings.Reload()
        My.Forms.RegistrationForm = Nothing
        My.Forms.FrmMKT = Nothing
        My.Forms.Solitaire = Nothing
    End Sub

    ''' <summary>
    ''' Roda a ação fechando a caixa de mensagem que ela abrir; devolve o título da caixa, ou ""
    ''' quando nenhuma abriu.
    ''' </summary>
    Function TituloDaMensagem(acao As Action) As String
        Dim titulo = ""
        Using relogio As New Timer With {.Interval = 100}
            AddHandler relogio.Tick, Sub()
                                         Dim caixa = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                         If caixa IsNot Nothing Then
                                             titulo = caixa.Text
                                             caixa.Close()
                                         End If
                                     End Sub
            relogio.Start()
            acao()
        End Using
        Return titulo
    End Function

    ''' <summary>
    ''' Deixa os relógios das telas correrem até a condição valer, ou por no máximo os segundos dados.
    ''' </summary>
    Sub EsperarAte(condicao As Func(Of Boolean), segundos As Integer)
        Dim fim = Now.AddSeconds(segundos)
        While Not condicao() AndAlso Now < fim
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub
End Module
