''' <summary>
''' Generic contract whose save returns nothing and whose lookup by name returns an untyped
''' DataTable instead of a list.
''' </summary>
Public Interface iCargo(Of T)
    Sub Salvar(ByVal obj As T)
    Function Consultar(ByVal nome As String) As DataTable
End Interface
