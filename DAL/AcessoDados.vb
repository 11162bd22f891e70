''' <summary>
''' Runs one SQL statement against the SQLite database named by the shared connection string, and
''' first makes sure the Vendas table exists. Each call opens and closes its own connection.
''' </summary>
Public Class AcessoDados

    ' conexao com o banco da aplicacao
    Public Shared Conexao As String = "Data Source=Vendas.db"

    ' tabela de vendas, criada quando falta
    Private Const Tabela As String = "CREATE TABLE IF NOT EXISTS Vendas (cod_venda INTEGER PRIMARY KEY, " &
        "loja INTEGER, data TEXT, hora TEXT, pago REAL, ref_forma INTEGER, desc REAL, caixa INTEGER, ref_pedido INTEGER, troco REAL);"

    ' parametros: valores de $0, $1, ... na instrucao
    Public Sub ExecuteQuery(ByVal sql As String, ByVal ParamArray parametros() As String)
        Using con As New SqliteConnection(Conexao)
            con.Open()
            Dim cmd As SqliteCommand = con.CreateCommand()
            ' The create statement ends in a semicolon, so the caller's SQL runs right after it in
            ' the same command, even on a brand-new database file.
            cmd.CommandText = Tabela & sql
            For i As Integer = 0 To parametros.Length - 1
                ' Values are bound as text by position, so parametros(0) fills $0.
                cmd.Parameters.AddWithValue("$" & i, parametros(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
