' Blocks table drops on a database through a database-level DDL trigger, and switches that block
' off while updates run and back on afterwards. BDsUpdater wraps BDs.setTableAllowed, so
' PrepareUpdates should come before the update work and CloseUpdates after it.
Imports MilaLia.Core

Public Class BDsUpdater

    Public Sub PrepareUpdates(ByVal BD As MilaLia.Core.Shared.BdItem)
        ProjectosFSE.BDs.setTableAllowed(True, BD)
    End Sub

    Public Sub CloseUpdates(ByVal BD As MilaLia.Core.Shared.BdItem)
        ProjectosFSE.BDs.setTableAllowed(False, BD)
    End Sub

End Class

Public Class BDs

    ''' <summary>
    ''' This one trigger name is shared by the existence check, creation, disable and enable
    ''' statements.
    ''' </summary>
    Private Shared _TrigName As String = "Trig_PDT"

    Public Shared Sub setTableAllowed(ByVal state As Boolean, ByVal BD As MilaLia.Core.Shared.BdItem)

        Dim sql As String

        If state Then

            sql = "SELECT OBJECT_ID FROM sys.triggers WHERE name = '" & _TrigName & "'"
            ' The trigger is created only when sys.triggers has no row with this name, so repeated
            ' calls skip creation.
            If MilaLia.Core.SQL.Q(BD, sql, MilaLia.Core.SQL.EmptyParam).Rows.Count() = 0 Then
                sql = "create trigger [" & _TrigName & "] on database " & vbNewLine
                sql = sql & "for drop_table " & vbNewLine
                sql = sql & "as " & vbNewLine
                sql = sql & vbTab & "RAISERROR ('Dropping of tables has been disabled on this server.', 16, 1); " & vbNewLine
                sql = sql & vbTab & "rollback;"
                MilaLia.Core.SQL.X_NoTrans(BD, sql, 600, MilaLia.Core.SQL.EmptyParam)
            End If

            ' The trigger is disabled right after any creation, so drops succeed until the trigger
            ' is enabled again.
            sql = "disable trigger [" & _TrigName & "] on database "
            MilaLia.Core.SQL.X_NoTrans(BD, sql, 600, MilaLia.Core.SQL.EmptyParam)

        Else

            ' Only the True branch creates the trigger, so this statement relies on an earlier
            ' PrepareUpdates call.
            sql = "enable trigger [" & _TrigName & "] on database "
            MilaLia.Core.SQL.X_NoTrans(BD, sql, 600, MilaLia.Core.SQL.EmptyParam)

        End If


    End Sub

End Class
