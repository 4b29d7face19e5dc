Imports MembershipRolesProfiles.RGPD

''' <summary>
''' Form that hosts LogsMainViewer for searching the data-protection access logs.
''' </summary>
Public Class RGPD_LogSearcher

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
