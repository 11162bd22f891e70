Module Program

    ' argumentos: acao cod loja data hora pago forma desconto caixa referencia troco
    Sub Main(ByVal args As String())
        Dim venda As New Venda With {.acao = args(0), .cod = args(1), .loja = args(2), .data = args(3),
            .hora = args(4), .pago = args(5), .desconto = args(7), .caixa = args(8), .referencia = args(9), .troco = args(10)}
        venda.forma.cod = args(6)
        Console.WriteLine(New VendasBLL().Salvar(venda))
    End Sub

End Module
