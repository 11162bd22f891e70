''' <summary>
''' The type parameter is lowercase t, and AbateEstoque takes its code as a String plus a Double
''' quantity, unlike Selecionar's Integer code.
''' </summary>
Public Interface iProduto(Of t)
    Function Salvar(ByVal obj As t) As Boolean
    Function Consultar(ByVal obj As t) As List(Of t)
    Function Selecionar(ByVal cod As Integer) As t
    Function GetUltimoCodigo() As Integer
    Function AbateEstoque(ByVal _cod As String, ByVal _qtd As Double) As Boolean
End Interface
