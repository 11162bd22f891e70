Imports DTO
Imports DAL

Public Class VendasBLL
    Implements iVendas(Of Venda)


    Public Function Salvar(ByVal obj As Venda) As Boolean Implements iVendas(Of Venda).Salvar
        ' lista com os valores que serao salvos no banco
        Dim parametros As New List(Of String)

        ' objeto de acesso a dados
        Dim Acesso As AcessoDados

        'objeto que vai armazenar a instruçao sql
        Dim Sql As New Text.StringBuilder

        'Montamos o array de string com os valores que serao salvos
        parametros.Add(obj.loja)
        parametros.Add(obj.data)
        parametros.Add(obj.hora)
        parametros.Add(Replace(obj.pago.ToString, ",", "."))
        parametros.Add(obj.forma.cod)
        parametros.Add(Replace(obj.desconto.ToString, ",", "."))
        parametros.Add(obj.caixa)
        parametros.Add(obj.referencia)
        parametros.Add(Replace(obj.troco, ",", "."))

        Acesso = New AcessoDados

        If obj.acao = FlagAcao.Insert Then
            Sql.Append("INSERT INTO Vendas ")
            Sql.Append("(loja,data,hora,pago,ref_forma,desc,caixa,ref_pedido,troco) ")
            Sql.Append("VALUES ( $0, $1, $2, $3, $4, $5, $6, $7, $8)")

        ElseIf obj.acao = FlagAcao.Update Then
            Sql.Append("UPDATE Vendas SET ")
            Sql.Append("loja = $0,data = $1,hora = $2,pago = $3,ref_forma = $4,")
            Sql.Append("desc = $5,caixa = $6,ref_pedido = $7,troco = $8 ")
            Sql.Append("where cod_venda = " & obj.cod)

        ElseIf obj.acao = FlagAcao.Delete Then
            Sql.Append("DELETE from Vendas WHERE cod_venda= " & obj.cod)

        End If
        Acesso.ExecuteQuery(Sql.ToString, parametros.ToArray)

        Return True

    End Function

End Class
