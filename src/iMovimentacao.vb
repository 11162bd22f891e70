''' <summary>
''' Generic contract pairing a Boolean save and a Limpar by integer code with a list lookup by
''' integer referencia.
''' </summary>
Public Interface iMovimentacao(Of T)
    Function Salvar(ByVal obj As T) As Boolean
    Function Limpar(ByVal cod As Integer) As Boolean
    Function GetMovimentacaoPorReferencia(ByVal _referencia As Integer) As List(Of T)
End Interface
