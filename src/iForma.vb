''' <summary>
''' Generic contract pairing a Boolean save with a query that filters by an instance of T.
''' </summary>
Public Interface iForma(Of T)
    Function Salvar(ByVal obj As T) As Boolean
    Function Consultar(ByVal obj As T) As List(Of T)
End Interface
