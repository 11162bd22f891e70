''' <summary>
''' Carries one sale to VendasBLL.Salvar, where acao picks the operation; forma is created up front
''' so its cod can be assigned directly.
''' </summary>
Public Class Venda
    Public Property cod As Integer
    Public Property loja As Integer
    Public Property data As String
    Public Property hora As String
    Public Property pago As Double
    Public Property forma As New Forma
    Public Property desconto As Double
    Public Property caixa As Integer
    Public Property referencia As Integer
    Public Property troco As Double
    Public Property acao As Integer
End Class
