Public Class Solitaire

    ''' <summary>
    ''' Uma carta: Valor de 1 (Ás) a 13 (Rei); Naipe 0 a 3 (paus, ouros, copas, espadas).
    ''' </summary>
    Public Class Carta
        Public Valor As Integer
        Public Naipe As Integer
        Public Virada As Boolean

        ReadOnly Property Vermelha As Boolean
            Get
                Return Naipe = 1 OrElse Naipe = 2
            End Get
        End Property
    End Class

    ' Medidas da mesa em pixels: cada pilha ocupa uma coluna de Largura + Espaco; nas colunas
    ' de baixo cada carta fica Passo abaixo da anterior.
    Const Largura As Integer = 71, Altura As Integer = 96, Espaco As Integer = 10, Passo As Integer = 20
    Const Coluna As Integer = Largura + Espaco, TopoColunas As Integer = Altura + 3 * Espaco
    ReadOnly Valores() As String = {"A", "2", "3", "4", "5", "6", "7", "8", "9", "10", "J", "Q", "K"}
    ReadOnly Naipes() As String = {"♣", "♦", "♥", "♠"}

    ' A última carta de cada lista é a de cima.
    Public Estoque, Descarte As List(Of Carta)
    Public Fundacoes(3), Colunas(6) As List(Of Carta)
    Dim selecionada As List(Of Carta)
    Dim indiceSelecionado As Integer

    Private Sub Solitaire_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Distribuir()
    End Sub

    Private Sub Solitaire_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' As telas de abertura ficam abertas atrás do jogo, sem borda: fechar o jogo encerra o programa.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Ajusta a janela ao tamanho da mesa: sete colunas e a mais alta possível, de 19 cartas.
    ''' </summary>
    Sub tamanho()
        ClientSize = New Size(Espaco + 7 * Coluna, TopoColunas + 18 * Passo + Altura + Espaco)
    End Sub

    ''' <summary>
    ''' Embaralha as 52 cartas e dá sete colunas de 1 a 7 cartas, só a de cima virada; as 24
    ''' restantes formam o estoque.
    ''' </summary>
    Sub Distribuir()
        Dim sorteio As New Random
        Dim baralho = (From naipe In Enumerable.Range(0, 4) From valor In Enumerable.Range(1, 13)
                       Select New Carta With {.Naipe = naipe, .Valor = valor}).OrderBy(Function(c) sorteio.Next()).ToList()
        For i = 0 To 6
            Colunas(i) = baralho.GetRange(0, i + 1)
            baralho.RemoveRange(0, i + 1)
            Colunas(i).Last().Virada = True
        Next
        For i = 0 To 3
            Fundacoes(i) = New List(Of Carta)
        Next
        Estoque = baralho
        Descarte = New List(Of Carta)
    End Sub

    ''' <summary>
    ''' Vira a carta de cima do estoque sobre o descarte; com o estoque vazio, o descarte inteiro
    ''' volta, desvirado, para o estoque.
    ''' </summary>
    Sub VirarEstoque()
        If Estoque.Count = 0 Then
            Descarte.Reverse()
            Descarte.ForEach(Sub(c) c.Virada = False)
            Estoque.AddRange(Descarte)
            Descarte.Clear()
        Else
            Estoque.Last().Virada = True
            Descarte.Add(Estoque.Last())
            Estoque.RemoveAt(Estoque.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Leva a carta origem(indice) e as que estão sobre ela para o destino, se as regras deixam:
    ''' numa coluna, sobre uma carta um valor acima e da outra cor, ou um Rei na coluna vazia; numa
    ''' fundação, uma carta só, do mesmo naipe e um valor acima, ou um Ás na fundação vazia.
    ''' Devolve False e não mexe em nada quando o movimento não vale.
    ''' </summary>
    Function Mover(origem As List(Of Carta), indice As Integer, destino As List(Of Carta)) As Boolean
        Dim carta = origem(indice)
        Dim quantidade = origem.Count - indice
        Dim topo = destino.LastOrDefault()
        Dim valido As Boolean
        If Colunas.Contains(destino) Then
            valido = If(topo Is Nothing, carta.Valor = 13, topo.Virada AndAlso topo.Valor = carta.Valor + 1 AndAlso topo.Vermelha <> carta.Vermelha)
        ElseIf Fundacoes.Contains(destino) Then
            valido = quantidade = 1 AndAlso If(topo Is Nothing, carta.Valor = 1, topo.Naipe = carta.Naipe AndAlso topo.Valor = carta.Valor - 1)
        End If
        If Not valido Then Return False

        destino.AddRange(origem.GetRange(indice, quantidade))
        origem.RemoveRange(indice, quantidade)
        If origem.Count > 0 Then origem.Last().Virada = True
        If Fundacoes.All(Function(f) f.Count = 13) Then
            Refresh()
            MsgBox("Parabéns, você venceu!", MsgBoxStyle.Information, "Paciência")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Um clique no estoque vira uma carta; um clique numa carta virada do descarte ou de uma
    ''' coluna a escolhe, e o clique seguinte a leva para a pilha clicada, se as regras deixam.
    ''' </summary>
    Sub Solitaire_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Dim indice As Integer
        Dim pilha = PilhaEm(e.Location, indice)
        If selecionada IsNot Nothing Then
            If pilha IsNot Nothing Then Mover(selecionada, indiceSelecionado, pilha)
            selecionada = Nothing
        ElseIf pilha Is Estoque Then
            VirarEstoque()
        ElseIf indice >= 0 AndAlso (pilha Is Descarte OrElse Colunas.Contains(pilha)) AndAlso pilha(indice).Virada Then
            selecionada = pilha
            indiceSelecionado = indice
        End If
        Invalidate()
    End Sub

    Function Pilhas() As IEnumerable(Of List(Of Carta))
        Return {Estoque, Descarte}.Concat(Fundacoes).Concat(Colunas)
    End Function

    ''' <summary>
    ''' Onde fica a carta pilha(indice) na mesa; o indice -1 dá o contorno da pilha vazia.
    ''' </summary>
    Function Retangulo(pilha As List(Of Carta), indice As Integer) As Rectangle
        Dim posicao = Array.IndexOf(Colunas, pilha)
        If posicao >= 0 Then Return New Rectangle(Espaco + posicao * Coluna, TopoColunas + Passo * Math.Max(indice, 0), Largura, Altura)
        ' Na linha de cima ficam o estoque, o descarte, um vão e as quatro fundações.
        posicao = If(pilha Is Estoque, 0, If(pilha Is Descarte, 1, 3 + Array.IndexOf(Fundacoes, pilha)))
        Return New Rectangle(Espaco + posicao * Coluna, Espaco, Largura, Altura)
    End Function

    ''' <summary>
    ''' A pilha sob o ponto p, com o índice da carta de cima que está sob ele (-1 na pilha vazia).
    ''' </summary>
    Function PilhaEm(p As Point, ByRef indice As Integer) As List(Of Carta)
        For Each pilha In Pilhas()
            For indice = pilha.Count - 1 To -1 Step -1
                If Retangulo(pilha, indice).Contains(p) Then Return pilha
            Next
        Next
        Return Nothing
    End Function

    Private Sub Solitaire_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        For Each pilha In Pilhas()
            e.Graphics.DrawRectangle(Pens.LightGreen, Retangulo(pilha, -1))
            ' Nas colunas todas as cartas aparecem; nas outras pilhas, só a de cima.
            For indice = If(Colunas.Contains(pilha), 0, Math.Max(pilha.Count - 1, 0)) To pilha.Count - 1
                Dim carta = pilha(indice)
                Dim r = Retangulo(pilha, indice)
                If carta.Virada Then
                    e.Graphics.FillRectangle(If(pilha Is selecionada AndAlso indice >= indiceSelecionado, Brushes.LightYellow, Brushes.White), r)
                    e.Graphics.DrawString(Valores(carta.Valor - 1) & Naipes(carta.Naipe), Font, If(carta.Vermelha, Brushes.Red, Brushes.Black), r.X + 2, r.Y + 2)
                Else
                    e.Graphics.FillRectangle(Brushes.SteelBlue, r)
                End If
                e.Graphics.DrawRectangle(Pens.Black, r)
            Next
        Next
    End Sub
End Class
