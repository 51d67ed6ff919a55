''' <summary>
''' One combo entry: Item is shown (DisplayMember) and Value is kept (ValueMember).
''' </summary>
Public Class myList
  Public ReadOnly Property Item As String
  Public ReadOnly Property Value As Integer

  Public Sub New(ByVal pStrItem As String, ByVal pIntValue As Integer)
    Item = pStrItem
    Value = pIntValue
  End Sub
End Class
