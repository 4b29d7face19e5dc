Namespace DAL

Public Structure Views
    Public x As Integer
End Structure
End Namespace
