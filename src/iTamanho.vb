''' <summary>
''' Same shape as iCor: a save with no result and a lookup by name that returns a typed list.
''' </summary>
Public Interface iTamanho(Of T)
    Sub Salvar(ByVal obj As T)
    Function Consultar(ByVal nome As String) As List(Of T)
End Interface
