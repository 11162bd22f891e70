Public Class VendasBLLTeste

    ' cada teste grava num banco novo
    Public Sub New()
        AcessoDados.Conexao = "Data Source=" & IO.Path.GetTempFileName()
    End Sub

    Private Function Gravar(ByVal acao As Integer, ByVal cod As Integer, ByVal loja As Integer, ByVal pago As Double) As Boolean
        Dim venda As New Venda With {.acao = acao, .cod = cod, .loja = loja, .data = "15/12/2026", .hora = "10:30",
            .pago = pago, .desconto = 1.5, .caixa = 3, .referencia = 7, .troco = 0.25}
        venda.forma.cod = 2
        Return New VendasBLL().Salvar(venda)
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
        CultureInfo.CurrentCulture = New CultureInfo("pt-BR")
        Assert.True(Gravar(1, 0, 1, 50.5))
        Assert.Equal(New Object() {1L, "15/12/2026", "10:30", 50.5, 2L, 1.5, 3L, 7L, 0.25}, Linha(1))
    End Sub

End Class
