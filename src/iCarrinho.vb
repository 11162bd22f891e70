Imports DTO
''' <summary>
''' Every operation except Salvar takes the caixa integer, and CancelaCarrinho also takes an item
''' number.
''' </summary>
Public Interface iCarrinho(Of T)
    Function Salvar(ByVal obj As T) As Boolean
    Function GetItem(ByVal caixa As Integer) As Integer
    Function GetTotal(ByVal caixa As Integer) As Double
    Function Consultar(ByVal caixa As Integer) As List(Of T)
    ''' <summary>
    ''' No As clause is declared here, so the return type falls back to Object.
    ''' </summary>
    Function CancelaCarrinho(ByVal item As Integer, ByVal caixa As Integer)
End Interface
