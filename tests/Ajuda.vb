' As telas são de Windows Forms: os testes rodam um de cada vez, todos na mesma thread.
<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>

Module Ajuda

    ''' <summary>
    ''' Volta ao estado da primeira execução: apaga o arquivo das configurações do usuário e descarta
    ''' as telas que os testes abriram.
    ''' </summary>
    Sub Limpar()
        For Each arquivo In IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories)
            If arquivo.Contains("Solitaire.Testes") Then IO.File.Delete(arquivo)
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
