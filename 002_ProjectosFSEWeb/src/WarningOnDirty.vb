' Tracks unsaved edits on a form: one handler is attached to the change events of watched input
' controls, and each change restyles a warning button by appending a template to its original one
' and runs an optional callback. Painting only happens after SetWarningControl and
' SetWarningsToEnableTo(True); otherwise edits just set the edit-mode flag. Clicking the button,
' setting IsInEditMode to False or calling SetOriginalWarningControlTemplate restores the original
' template. Dispose detaches the handlers from the watched controls and from the button.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Extensions
Imports MilaLia.Core.Web.Extensions.UI

Public Class WarningOnDirty
    Implements IDisposable

    ''' <summary>
    ''' The warning button; while it is Nothing, before SetWarningControl or after Dispose, the
    ''' paint methods only update the edit-mode flag.
    ''' </summary>
    Dim gCtrl As Button
    Dim gWStyle As String = "AlertGravar"
    ''' <summary>
    ''' Template captured in SetWarningControl and written back on every restore.
    ''' </summary>
    Dim gWOriginalStyle As String = ""
    ''' <summary>
    ''' Controls that received a change handler, kept so Disable can detach them; Nothing until the
    ''' first set or add call and again after Dispose.
    ''' </summary>
    Dim gWatchedCtrls As List(Of Control)
    ''' <summary>
    ''' False by default, so nothing is painted until SetWarningsToEnableTo(True); restoring the
    ''' template does not check it.
    ''' </summary>
    Dim gEnabled As Boolean

    Private _IsInEditMode As Boolean
    Private _dirtyChangedExternalAction As System.Action
    Private disposedValue As Boolean



    ''' <summary>
    ''' The original template is captured here, so this must run before any warning styling is
    ''' applied, or the captured value would already include it.
    ''' </summary>
    Public Sub SetWarningControl(ctrl As Button)
        ' associar o controlo de aviso aqui

        gCtrl = ctrl
        gWOriginalStyle = ctrl.CustomTemplate
        ' Any click on the button clears the warning and runs the callback.
        AddHandler ctrl.Click, AddressOf PaintWarningControlToOriginalColor

    End Sub

    ''' <summary>
    ''' Used on the next change event; the combined template then differs, so the button is restyled
    ''' with the new class.
    ''' </summary>
    Public Sub SetWarningCostumeTemplate(style As String)
        gWStyle = style
    End Sub

    ''' <summary>
    ''' Unlike AddControlsToHandlerWhenDirty, the previous list is dropped first, so Disable and
    ''' Dispose afterwards only reach the controls passed here.
    ''' </summary>
    Public Sub SetControlsToHandlerWhenDirty(ParamArray ctrl() As Control)
        gWatchedCtrls = New List(Of Control)
        AddControlsToHandlerWhenDirty(ctrl)
    End Sub

    Public Sub AddControlsToHandlerWhenDirty(ParamArray ctrl() As Control)
        ' percorre todos os parametros e vai procurando handlers
        If gWatchedCtrls Is Nothing Then gWatchedCtrls = New List(Of Control)

        ' A control without children is checked itself; a control with children is not, only its
        ' descendants at every depth, so a panel holding a TextBox yields just the TextBox.
        For Each _ctrl As Control In ctrl
            If _ctrl.Controls.Count = 0 Then
                SearchHandlersToSetIfDirty(_ctrl)
            Else
                SearchHandlersToSetIfDirty(_ctrl.Controls)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Does nothing when no list exists. Otherwise handlers are detached first, then
    ''' DisposeChildren runs on each watched control, and an empty list replaces the old one.
    ''' </summary>
    Public Sub ClearControlsToHandlerWhenDirty()
        If Not gWatchedCtrls Is Nothing Then
            Disable()
            For Each _ctrl As Control In gWatchedCtrls
                _ctrl.DisposeChildren()
            Next
            gWatchedCtrls = New List(Of Control)
        End If
    End Sub

    Public Sub SetWarningsToEnableTo(enabledValue As Boolean)
        gEnabled = enabledValue
    End Sub

    Public Sub SetOriginalWarningControlTemplate()
        PaintWarningControlToOriginalColor(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The getter reads the flag that change events and button clicks also set. The setter repaints
    ''' rather than only storing: True with warnings disabled only sets the flag, False always
    ''' restores the template and runs the callback.
    ''' </summary>
    Public Property IsInEditMode As Boolean
        Get
            Return _IsInEditMode
        End Get
        Set(value As Boolean)
            If value Then
                PaintWarningControl(Nothing, Nothing)
            Else
                PaintWarningControlToOriginalColor(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Sub SetExternalActionToDirtyChanged(action As Action)
        _dirtyChangedExternalAction = action
    End Sub


#Region "IDirtyHandler Functions"
    ' IDirtyHandler interface
    Private Sub PaintWarningControl(sender As Object, e As EventArgs)
        ' Set before the checks, so an edit counts as edit mode even when nothing is painted.
        _IsInEditMode = True
        If Not gCtrl Is Nothing Then
            If gEnabled Then
                ' Appends to the original template: with "Btn" and the default style it becomes
                ' "Btn AlertGravar".
                Dim dirtyTemplate As String = String.Join(" ", gWOriginalStyle, gWStyle)
                ' Restyling only when the template changes avoids reapplying the style on every
                ' keystroke; the callback below still runs on each change event.
                If gCtrl.CustomTemplate <> dirtyTemplate Then
                    gCtrl.CustomTemplate = dirtyTemplate
                    Styler.ForceApply(gCtrl)
                End If

                If _dirtyChangedExternalAction IsNot Nothing Then
                    _dirtyChangedExternalAction.Invoke()
                End If
            End If
        End If
    End Sub

    Private Sub PaintWarningControlToOriginalColor(sender As Object, e As EventArgs)
        _IsInEditMode = False
        If Not gCtrl Is Nothing Then
            gCtrl.CustomTemplate = gWOriginalStyle
            Styler.ForceApply(gCtrl)

            If _dirtyChangedExternalAction IsNot Nothing Then
                _dirtyChangedExternalAction.Invoke()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each child is type-checked itself and, if it has children, its subtree too, so containers
    ''' below the top level also get handlers.
    ''' </summary>
    Private Sub SearchHandlersToSetIfDirty(ctrl As Control.ControlCollection)
        For Each _ctrl As Control In ctrl
            SearchHandlersToSetIfDirty(_ctrl)
            If _ctrl.HasChildren Then
                SearchHandlersToSetIfDirty(_ctrl.Controls)
            End If
        Next
    End Sub

    Private Sub SearchHandlersToSetIfDirty(ByVal ct As Control)

        ' The type checks are separate Ifs, not ElseIf, so a control matching more than one listed
        ' type gets a handler for each match.
        If TypeOf ct Is TextBox Then
            RemoveHandler DirectCast(ct, TextBox).KeyPress, AddressOf PaintWarningControl
            AddHandler DirectCast(ct, TextBox).KeyPress, AddressOf PaintWarningControl
            ' This check only keeps the list free of duplicates; each handler is detached
            ' before it is attached, so it is never attached twice.
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf ct Is MaskedTextBox Then
            RemoveHandler DirectCast(ct, MaskedTextBox).KeyPress, AddressOf PaintWarningControl
            AddHandler DirectCast(ct, MaskedTextBox).KeyPress, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf ct Is ComboBox Then
            RemoveHandler DirectCast(ct, ListControl).SelectedValueChanged, AddressOf PaintWarningControl
            AddHandler DirectCast(ct, ListControl).SelectedValueChanged, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf ct Is DateTimePicker Then
            RemoveHandler DirectCast(ct, DateTimePicker).ValueChanged, AddressOf PaintWarningControl
            AddHandler DirectCast(ct, DateTimePicker).ValueChanged, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf ct Is CheckBox Then
            RemoveHandler DirectCast(ct, CheckBox).CheckedChanged, AddressOf PaintWarningControl
            AddHandler DirectCast(ct, CheckBox).CheckedChanged, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf ct Is RadioButton Then
            RemoveHandler DirectCast(ct, RadioButton).CheckedChanged, AddressOf PaintWarningControl
            AddHandler DirectCast(ct, RadioButton).CheckedChanged, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf ct Is DataGridView Then
            RemoveHandler DirectCast(ct, DataGridView).CellEndEdit, AddressOf PaintWarningControl
            AddHandler DirectCast(ct, DataGridView).CellEndEdit, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf ct Is CheckedListBox Then
            RemoveHandler DirectCast(ct, CheckedListBox).ItemCheck, AddressOf PaintWarningControl
            AddHandler DirectCast(ct, CheckedListBox).ItemCheck, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf ct Is ListBox Then
            RemoveHandler DirectCast(ct, ListBox).Click, AddressOf PaintWarningControl
            AddHandler DirectCast(ct, ListBox).Click, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Detaches with the same type checks used when attaching but keeps the list, so Enable can
    ''' reattach.
    ''' </summary>
    Private Sub Disable()
        If Not gWatchedCtrls Is Nothing Then
            For Each ct As Control In gWatchedCtrls
                If TypeOf ct Is TextBox Then
                    RemoveHandler DirectCast(ct, TextBox).KeyPress, AddressOf PaintWarningControl
                End If
                If TypeOf ct Is MaskedTextBox Then
                    RemoveHandler DirectCast(ct, MaskedTextBox).KeyPress, AddressOf PaintWarningControl
                End If
                If TypeOf ct Is ComboBox Then
                    RemoveHandler DirectCast(ct, ListControl).SelectedValueChanged, AddressOf PaintWarningControl
                End If
                If TypeOf ct Is DateTimePicker Then
                    RemoveHandler DirectCast(ct, DateTimePicker).ValueChanged, AddressOf PaintWarningControl
                End If
                If TypeOf ct Is CheckBox Then
                    RemoveHandler DirectCast(ct, CheckBox).CheckedChanged, AddressOf PaintWarningControl
                End If
                If TypeOf ct Is RadioButton Then
                    RemoveHandler DirectCast(ct, RadioButton).CheckedChanged, AddressOf PaintWarningControl
                End If
                If TypeOf ct Is DataGridView Then
                    RemoveHandler DirectCast(ct, DataGridView).CellEndEdit, AddressOf PaintWarningControl
                End If
                If TypeOf ct Is CheckedListBox Then
                    RemoveHandler DirectCast(ct, CheckedListBox).ItemCheck, AddressOf PaintWarningControl
                End If
                If TypeOf ct Is ListBox Then
                    RemoveHandler DirectCast(ct, ListBox).Click, AddressOf PaintWarningControl
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Walks the watched list with the same leaf-or-container rule as
    ''' AddControlsToHandlerWhenDirty; the list must not be Nothing.
    ''' </summary>
    Private Sub Enable()
        For Each ct As Control In gWatchedCtrls
            If ct.Controls.Count = 0 Then
                SearchHandlersToSetIfDirty(ct)
            Else
                SearchHandlersToSetIfDirty(ct.Controls)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Once gCtrl is Nothing, the paint methods skip all styling and callbacks.
    ''' </summary>
    Private Sub CleanWarningControl()
        If Not gCtrl Is Nothing Then
            RemoveHandler gCtrl.Click, AddressOf PaintWarningControlToOriginalColor
            gCtrl = Nothing
        End If
    End Sub

    ''' <summary>
    ''' disposedValue is set even when disposing is False, so any later call returns without
    ''' touching the controls.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                Me.Disable()
                Me.CleanWarningControl()
                gWatchedCtrls = Nothing

            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
