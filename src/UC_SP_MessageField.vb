''' <summary>
''' One parameter of the stored-procedure test window: its name and a box for its value.
''' </summary>
Public Class UC_SP_MessageField
End Class
