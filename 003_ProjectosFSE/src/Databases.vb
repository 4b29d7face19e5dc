''' <summary>
''' Exposes the shared provider name string; instances carry one integer field.
''' </summary>
Public Structure Databases
    Public x As Integer
    Public Shared ProjectosFseProvider As String = "ProjectosFseProvider"
End Structure
