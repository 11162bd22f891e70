''' <summary>
''' Generic contract with a single save operation that reports its outcome as a Boolean.
''' </summary>
Public Interface iVendas(Of T)
    Function Salvar(ByVal obj As T) As Boolean
End Interface
