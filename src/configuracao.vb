Imports MySqlConnector

Public Class configuracao

    ''' <summary>
    ''' Grava a sessão do jogador na tabela sessao (esquema em sessao.sql), no banco que
    ''' My.Settings.ConexaoBanco indica. Devolve False quando a linha não é gravada, como com o
    ''' servidor fora do ar ou o acesso recusado.
    ''' </summary>
    Public Function CadastraSessaoChat(origem As String, nome As String, dataInicio As Date, ativo As String, empresa As String, jogo As String, idRegistro As String, codigo As String) As Boolean
        Try
            Using conexao As New MySqlConnection(My.Settings.ConexaoBanco)
                conexao.Open()
                Dim comando As New MySqlCommand("INSERT INTO sessao (origem, nome, data_inicio, ativo, empresa, jogo, id_registro, codigo) " &
                    "VALUES (@origem, @nome, @dataInicio, @ativo, @empresa, @jogo, @idRegistro, @codigo)", conexao)
                comando.Parameters.AddWithValue("@origem", origem)
                comando.Parameters.AddWithValue("@nome", nome)
                comando.Parameters.AddWithValue("@dataInicio", dataInicio)
                comando.Parameters.AddWithValue("@ativo", ativo)
                comando.Parameters.AddWithValue("@empresa", empresa)
                comando.Parameters.AddWithValue("@jogo", jogo)
                comando.Parameters.AddWithValue("@idRegistro", idRegistro)
                comando.Parameters.AddWithValue("@codigo", codigo)
                Return comando.ExecuteNonQuery() = 1
            End Using
        Catch ex As MySqlException
            Return False
        End Try
    End Function
End Class
