Public Class JogoTestes

    ''' <summary>
    ''' Builds a test card face up by default, since only face-up cards can be selected and only a
    ''' face-up top card accepts a column move.
    ''' </summary>
    Shared Function Carta(valor As Integer, naipe As Integer, Optional virada As Boolean = True) As Solitaire.Carta
        Return New Solitaire.Carta With {.Valor = valor, .Naipe = naipe, .Virada = virada}
    End Function

    ''' <summary>
    ''' Clica, como o jogador, na carta pilha(indice), ou no contorno da pilha vazia com indice -1.
    ''' </summary>
    Shared Sub Clicar(jogo As Solitaire, pilha As List(Of Solitaire.Carta), indice As Integer)
        ' The point sits 5 px inside the corner. A covered column card shows only a 20 px strip
        ' before the next card starts, and PilhaEm checks from the top card down, so it returns
        ' this card and not one above it.
        Dim canto = jogo.Retangulo(pilha, indice).Location
        jogo.Solitaire_MouseDown(jogo, New MouseEventArgs(MouseButtons.Left, 1, canto.X + 5, canto.Y + 5, 0))
    End Sub

    ''' <summary>
    ''' Um jogo aberto; com vazia, a mesa fica sem cartas para o teste arrumar.
    ''' </summary>
    Shared Function Abrir(Optional vazia As Boolean = True) As Solitaire
        Dim jogo As New Solitaire
        jogo.Show()
        ' Clear keeps the same List objects, so Colunas, Fundacoes and the piles a test holds are
        ' still the references that Retangulo and Mover look up.
        If vazia Then jogo.Pilhas().ToList().ForEach(Sub(p) p.Clear())
        Return jogo
    End Function

    <Fact>
    Sub DistribuiSeteColunasEVinteEQuatroNoEstoque()
        Using jogo = Abrir(vazia:=False)
            Assert.Equal({1, 2, 3, 4, 5, 6, 7}, jogo.Colunas.Select(Function(c) c.Count))
            ' The first face-up card is the last one, so only the top card of each column is
            ' turned.
            Assert.All(jogo.Colunas, Sub(c) Assert.Equal(c.Count - 1, c.FindIndex(Function(x) x.Virada)))
            Assert.Equal(24, jogo.Estoque.Count)
            Assert.DoesNotContain(jogo.Estoque, Function(c) c.Virada)
            Assert.Empty(jogo.Descarte)
            Assert.All(jogo.Fundacoes, Sub(f) Assert.Empty(f))
            ' Naipe * 13 + Valor differs for each of the 52 cards, so 52 distinct keys means no
            ' card was lost or doubled.
            Assert.Equal(52, jogo.Pilhas().SelectMany(Function(p) p).Select(Function(c) c.Naipe * 13 + c.Valor).Distinct().Count())
        End Using
    End Sub

    <Fact>
    Sub EstoqueViraNoDescarteEVoltaQuandoAcaba()
        Using jogo = Abrir(vazia:=False)
            Dim ordem = jogo.Estoque.ToList()
            Clicar(jogo, jogo.Estoque, 23)
            Assert.Same(ordem.Last(), jogo.Descarte.Single())
            Assert.True(jogo.Descarte.Single().Virada)

            For i = 1 To 23
                Clicar(jogo, jogo.Estoque, jogo.Estoque.Count - 1)
            Next
            ' After 24 turns the stock is empty, so index -1 clicks its outline; reversing the
            ' discard brings back the original stock order.
            Clicar(jogo, jogo.Estoque, -1)
            Assert.Equal(ordem, jogo.Estoque)
            Assert.Empty(jogo.Descarte)
            Assert.DoesNotContain(jogo.Estoque, Function(c) c.Virada)
        End Using
    End Sub

    <Fact>
    Sub ColunaAceitaUmAbaixoDaOutraCorEReiNaVazia()
        Using jogo = Abrir()
            Dim colunas = jogo.Colunas
            colunas(0).AddRange({Carta(5, 0, False), Carta(7, 3)})
            colunas(1).AddRange({Carta(6, 2), Carta(5, 3)})
            colunas(2).Add(Carta(6, 0))
            colunas(3).AddRange({Carta(3, 1, False), Carta(13, 1)})
            colunas(5).Add(Carta(12, 2))

            ' The 6 of clubs on the 7 of spades is black on black, so both columns stay as they
            ' were.
            Clicar(jogo, colunas(2), 0)
            Clicar(jogo, colunas(0), 1)
            Assert.Equal(2, colunas(0).Count)
            Assert.Single(colunas(2))

            Clicar(jogo, colunas(1), 0)
            Clicar(jogo, colunas(0), 1)
            Assert.Equal({5, 7, 6, 5}, colunas(0).Select(Function(c) c.Valor))
            Assert.Empty(colunas(1))

            Clicar(jogo, colunas(5), 0)
            Clicar(jogo, colunas(4), -1)
            Assert.Empty(colunas(4))

            ' The King goes into the empty column, and the face-down 3 left on top of column 3 is
            ' turned over.
            Clicar(jogo, colunas(3), 1)
            Clicar(jogo, colunas(4), -1)
            Assert.Equal(13, colunas(4).Single().Valor)
            Assert.True(colunas(3).Single().Virada)
        End Using
    End Sub

    <Fact>
    Sub FundacaoAceitaAsEDepoisOSeguinteDoMesmoNaipe()
        Using jogo = Abrir()
            Dim fundacao = jogo.Fundacoes(0)
            jogo.Descarte.Add(Carta(1, 2))
            jogo.Colunas(0).Add(Carta(3, 1))
            jogo.Colunas(1).Add(Carta(2, 2))
            jogo.Colunas(2).AddRange({Carta(3, 2), Carta(2, 0)})

            ' A 3 on an empty foundation is refused; only an Ace starts one.
            Clicar(jogo, jogo.Colunas(0), 0)
            Clicar(jogo, jogo.Fundacoes(1), -1)
            Assert.Empty(jogo.Fundacoes(1))

            Clicar(jogo, jogo.Descarte, 0)
            Clicar(jogo, fundacao, -1)
            Clicar(jogo, jogo.Colunas(1), 0)
            Clicar(jogo, fundacao, 0)
            Assert.Equal({1, 2}, fundacao.Select(Function(c) c.Valor))

            Clicar(jogo, jogo.Colunas(0), 0)
            Clicar(jogo, fundacao, 1)
            ' Index 0 selects the 3 and the 2 above it, but a foundation takes one card at a time,
            ' so nothing moves.
            Clicar(jogo, jogo.Colunas(2), 0)
            Clicar(jogo, fundacao, 1)
            Assert.Equal(2, fundacao.Count)
            Assert.Single(jogo.Colunas(0))
        End Using
    End Sub

    <Fact>
    Sub UltimaCartaNaFundacaoAnunciaAVitoria()
        Using jogo = Abrir()
            For naipe = 0 To 3
                ' Suits 0 and 1 get all 13 cards, and suits 2 and 3 stop at the Queen, so the two
                ' Kings left decide the win.
                For valor = 1 To If(naipe < 2, 13, 12)
                    jogo.Fundacoes(naipe).Add(Carta(valor, naipe))
                Next
            Next
            jogo.Colunas(0).Add(Carta(13, 3))
            jogo.Colunas(1).Add(Carta(13, 2))
            Clicar(jogo, jogo.Colunas(1), 0)
            ' Filling foundation 2 leaves foundation 3 at 12 cards, so no message box opens yet.
            Assert.Equal("", TituloDaMensagem(Sub() Clicar(jogo, jogo.Fundacoes(2), 11)))

            Clicar(jogo, jogo.Colunas(0), 0)
            Assert.Equal("Paciência", TituloDaMensagem(Sub() Clicar(jogo, jogo.Fundacoes(3), 11)))
        End Using
    End Sub
End Class
