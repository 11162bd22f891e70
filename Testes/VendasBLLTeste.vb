''' <summary>
''' Tests VendasBLL.Salvar for acao 1 (insert), 2 (update), 3 (delete) and 0 (no change). Gravar
''' saves a sale whose every column comes from n, Esperado gives the row that sale should leave, and
''' Linha reads a stored row back by code.
''' </summary>
Public Class VendasBLLTeste

    ' cada teste grava num banco novo
    Public Sub New()
        ' xUnit builds a new instance for each test, so each test gets its own empty temp file.
        AcessoDados.Conexao = "Data Source=" & IO.Path.GetTempFileName()
    End Sub

    ' venda de valores distintos em cada coluna, tirados de n
    Private Function Gravar(ByVal acao As Integer, ByVal cod As Integer, ByVal n As Integer) As Boolean
        Dim venda As New Venda With {.acao = acao, .cod = cod, .loja = n, .data = n & " dez '26", .hora = "10:" & n,
            .pago = n + 0.5, .desconto = n + 0.25, .caixa = n + 2, .referencia = n + 3, .troco = n + 0.75}
        venda.forma.cod = n + 1
        Return New VendasBLL().Salvar(venda)
    End Function

    Private Function Esperado(ByVal n As Integer) As Object()
        ' SQLite returns integers as Int64, hence the CLng calls. For n = 1 the row is 1, "1 dez
        ' '26", "10:1", 1.5, 2, 1.25, 3, 4, 1.75.
        Return New Object() {CLng(n), n & " dez '26", "10:" & n, n + 0.5, CLng(n + 1), n + 0.25, CLng(n + 2), CLng(n + 3), n + 0.75}
    End Function

    ' a linha da venda, ou Nothing quando nao existe
    Private Function Linha(ByVal cod As Integer) As Object()
        Using con As New SqliteConnection(AcessoDados.Conexao)
            con.Open()
            Dim cmd As SqliteCommand = con.CreateCommand()
            cmd.CommandText = "SELECT loja,data,hora,pago,ref_forma,desc,caixa,ref_pedido,troco FROM Vendas WHERE cod_venda = $cod"
            cmd.Parameters.AddWithValue("$cod", cod)
            Using leitor As SqliteDataReader = cmd.ExecuteReader()
                If Not leitor.Read() Then Return Nothing
                Dim valores(leitor.FieldCount - 1) As Object
                leitor.GetValues(valores)
                Return valores
            End Using
        End Using
    End Function

    <Fact>
    Public Sub InsertGravaVendaComPontoDecimal()
        ' pt-BR writes decimals with a comma, so this checks that reals are still stored as
        ' numbers.
        CultureInfo.CurrentCulture = New CultureInfo("pt-BR")
        Assert.True(Gravar(1, 0, 1))
        Assert.Equal(Esperado(1), Linha(1))
    End Sub

    <Fact>
    Public Sub UpdateAlteraSoAVendaDoCodigo()
        Gravar(1, 0, 1)
        Gravar(1, 0, 2)
        Assert.True(Gravar(2, 1, 5))
        ' Both inserts passed cod 0 yet sit at codes 1 and 2.
        Assert.Equal(Esperado(5), Linha(1))
        Assert.Equal(Esperado(2), Linha(2))
    End Sub

    <Fact>
    Public Sub DeleteExcluiSoAVendaENoActionNadaMuda()
        Gravar(1, 0, 1)
        Gravar(1, 0, 2)
        Assert.True(Gravar(3, 1, 1))
        Assert.Null(Linha(1))
        Assert.Equal(Esperado(2), Linha(2))
        Assert.True(Gravar(0, 2, 5))
        Assert.Equal(Esperado(2), Linha(2))
        Assert.Null(Linha(3))
    End Sub

End Class
