''' <summary>
''' Generic contract where Consultar filters by an instance of T, Selecionar takes an integer code,
''' and GetUltimoCodigo takes a loja.
''' </summary>
Public Interface iCliente(Of T)
    Function Salvar(ByVal obj As T) As Boolean
    Function Consultar(ByVal obj As T) As List(Of T)
    Function Selecionar(ByVal cod As Integer) As T
    Function GetUltimoCodigo(ByVal loja As Integer) As Integer
End Interface
