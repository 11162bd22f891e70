''' <summary>
''' Generic contract with a single save operation that returns a Boolean result.
''' </summary>
Public Interface iEndereco(Of T)
    Function Salvar(obj As T) As Boolean
End Interface
