''' <summary>
''' Empty class with no members, fields or behaviour.
''' </summary>
Public Class ReceiptPlaceholder
End Class
