''' <summary>
''' Search request for one order; for_order and order_type stay 0 unless set, and items starts
''' empty.
''' </summary>
Public Class FindParams
    Public for_order As Integer = 0                     '# ID Ид заказа для которого ставится поиск
    Public order_type As Integer = 0                ' - тип заказа (для некоторых типов заявка на поиск не создается)
    Public items As New List(Of FindItem)           '# Массив элементов для поиска
    Public timeOut As Integer = 2000                  '# Контрольный таймер
End Class

Public Class FindItem
    Public good_id As Integer = 0                             '# ID номенклатуры по справочнику
    Public good_name As String = ""
    Public art As String = ""
    Public brand As String = ""
End Class
