''' <summary>
''' ValidaSenha takes login and senha strings and returns an instance of T, not a Boolean.
''' </summary>
Public Interface iOperador(Of T)
    Sub Salvar(ByVal obj As T)
    Function Consultar(ByVal nome As String) As List(Of T)
    Function ValidaSenha(ByVal login As String, ByVal senha As String) As T
End Interface
