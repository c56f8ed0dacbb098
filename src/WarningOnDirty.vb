' Marks a save button while the user edits a form. Edit events of watched input controls repaint
' the button with an extra template style, and clicking the button restores its original template.
' The expected order is: set the button with SetWarningControl, register controls with
' Set/AddControlsToHandlerWhenDirty, then turn painting on with SetWarningsToEnableTo(True).
' IsInEditMode reflects the current state, and an optional external action runs after each
' repaint. Dispose detaches the handlers and releases the button.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web.Style

Public Class WarningOnDirty
    Implements IDisposable

    ''' <summary>
    ''' The button that shows the warning. When it is Nothing, both paint methods only update the
    ''' edit state.
    ''' </summary>
    Dim gCtrl As Button
    ''' <summary>
    ''' Template name appended to the button's template while in edit mode.
    ''' </summary>
    Dim gWStyle As String = "AlertGravar"
    ''' <summary>
    ''' The button's template as captured in SetWarningControl; every restore writes it back.
    ''' </summary>
    Dim gWOriginalStyle As String = ""
    ''' <summary>
    ''' Controls that received handlers. Disable walks this list to detach them, and the Contains
    ''' checks keep it free of duplicates.
    ''' </summary>
    Dim gWatchedCtrls As List(Of Control)
    ''' <summary>
    ''' False by default, so no warning is painted until SetWarningsToEnableTo(True) is called.
    ''' </summary>
    Dim gEnabled As Boolean

    'WarningOnDirty Implementation

    Public Sub SetWarningControl(ctrl As Button)
        gCtrl = ctrl
        ' The original is captured here, so set the button before any edit has painted it.
        gWOriginalStyle = ctrl.CustomTemplate
        ' A click clears the warning; CleanWarningControl removes this handler when the object is
        ' disposed.
        AddHandler ctrl.Click, AddressOf PaintWarningControlToOriginalColor
    End Sub

    Public Sub SetWarningCostumeTemplate(style As String)
        gWStyle = style
    End Sub

    Public Sub SetControlsToHandlerWhenDirty(ParamArray ctrl As Control())
        ' Starts a new list. Controls wired earlier keep their handlers, since nothing is detached
        ' here.
        gWatchedCtrls = New List(Of Control)
        AddControlsToHandlerWhenDirty(ctrl)
    End Sub

    Public Sub AddControlsToHandlerWhenDirty(ParamArray ctrl As Control())
        If gWatchedCtrls Is Nothing Then
            gWatchedCtrls = New List(Of Control)
        End If
        For Each co As Control In ctrl
            ' A control with no children is wired itself. A container is not wired; only its
            ' descendants are, at every depth.
            If co.Controls.Count = 0 Then
                SearchHandlersToSetIfDirty(co)
            Else
                SearchHandlersToSetIfDirty(co.Controls)
            End If
        Next
    End Sub

    Public Sub ClearControlsToHandlerWhenDirty()
        If gWatchedCtrls Is Nothing Then
            Exit Sub
        End If
        'remove events
        Disable()
        ' Handlers must be removed before the list is emptied, because Disable finds them only
        ' through this list.
        gWatchedCtrls.Clear()
        'limpar lista de controlos monitorizados
        gWatchedCtrls = New List(Of Control)
    End Sub

    Public Sub SetWarningsToEnableTo(ByVal enabledValue As Boolean)
        ' Only PaintWarningControl checks this flag; restoring the original template runs
        ' regardless.
        gEnabled = enabledValue
    End Sub

    Public Sub SetOriginalWarningControlTemplate()
        PaintWarningControlToOriginalColor(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Edit state is tracked apart from painting. It is updated even when there is no button or
    ''' warnings are off.
    ''' </summary>
    Private bisInEditMode As Boolean
    Public Property IsInEditMode As Boolean
        Get
            Return bisInEditMode
        End Get
        Set(bValue As Boolean)
            ' Setting the property calls the paint methods instead of storing the value, so it can
            ' also fire the external action. Setting True while warnings are disabled sets the
            ' state but paints nothing.
            If bValue Then
                PaintWarningControl(Nothing, Nothing)
            Else
                PaintWarningControlToOriginalColor(Nothing, Nothing)
            End If
        End Set
    End Property

    Private bdirtyChangedExternalAction As Action

    Public Sub SetExternalActionToDirtyChanged(action As Action)
        bdirtyChangedExternalAction = action
    End Sub

    Private Sub PaintWarningControl(sender As Object, e As EventArgs)
        bisInEditMode = True
        If gCtrl Is Nothing Then
            Exit Sub
        End If
        If gEnabled = False Then
            Exit Sub
        End If
        ' The style is appended with a space on every edit event, so repeated edits repeat it. For
        ' example, "Btn" becomes "Btn AlertGravar", then "Btn AlertGravar AlertGravar". A restore
        ' replaces the whole string with the saved original.
        gCtrl.CustomTemplate = String.Join(" ", {gCtrl.CustomTemplate, gWStyle})
        Styler.ForceApply(gCtrl)
        ' The external action runs only after an actual repaint, not when painting is skipped.
        If bdirtyChangedExternalAction IsNot Nothing Then
            bdirtyChangedExternalAction.Invoke()
        End If
    End Sub

    Private Sub PaintWarningControlToOriginalColor(sender As Object, e As EventArgs)
        bisInEditMode = False
        If gCtrl Is Nothing Then
            Exit Sub
        End If
        gCtrl.CustomTemplate = gWOriginalStyle
        Styler.ForceApply(gCtrl)
        If bdirtyChangedExternalAction IsNot Nothing Then
            bdirtyChangedExternalAction.Invoke()
        End If
    End Sub

    ''' <summary>
    ''' Each child is wired first, then searched when HasChildren is True, so nested containers are
    ''' covered at any depth.
    ''' </summary>
    Private Sub SearchHandlersToSetIfDirty(ctrl As Control.ControlCollection)
        For Each co As Control In ctrl
            SearchHandlersToSetIfDirty(co)
            If co.HasChildren = True Then
                SearchHandlersToSetIfDirty(co.Controls)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each type test is separate, and the event chosen is the one signalling an edit for that kind
    ''' of control. Text inputs use key presses, pickers and choices use value or selection changes,
    ''' grids use cell end edit and checked lists use item check. Other types are neither wired nor
    ''' listed.
    ''' </summary>
    Private Sub SearchHandlersToSetIfDirty(ct As Control)
        If TypeOf (ct) Is TextBox Then
            AddHandler DirectCast(ct, TextBox).KeyPress, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf (ct) Is MaskedTextBox Then
            AddHandler DirectCast(ct, MaskedTextBox).KeyPress, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf (ct) Is ComboBox Then
            AddHandler DirectCast(ct, ComboBox).SelectedValueChanged, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf (ct) Is DateTimePicker Then
            AddHandler DirectCast(ct, DateTimePicker).ValueChanged, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf (ct) Is CheckBox Then
            AddHandler DirectCast(ct, CheckBox).CheckedChanged, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf (ct) Is RadioButton Then
            AddHandler DirectCast(ct, RadioButton).CheckedChanged, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf (ct) Is DataGridView Then
            AddHandler DirectCast(ct, DataGridView).CellEndEdit, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
        If TypeOf (ct) Is CheckedListBox Then
            AddHandler DirectCast(ct, CheckedListBox).ItemCheck, AddressOf PaintWarningControl
            If Not gWatchedCtrls.Contains(ct) Then gWatchedCtrls.Add(ct)
        End If
    End Sub

    ''' <summary>
    ''' These type tests mirror those in SearchHandlersToSetIfDirty. A type added there must also be
    ''' added here, or its handler stays attached after Clear or Dispose.
    ''' </summary>
    Private Sub Disable()
        If gWatchedCtrls Is Nothing Then
            Exit Sub
        End If
        For Each ct As Control In gWatchedCtrls
            If TypeOf (ct) Is TextBox Then
                RemoveHandler DirectCast(ct, TextBox).KeyPress, AddressOf PaintWarningControl
            End If
            If TypeOf (ct) Is MaskedTextBox Then
                RemoveHandler DirectCast(ct, MaskedTextBox).KeyPress, AddressOf PaintWarningControl
            End If
            If TypeOf (ct) Is ComboBox Then
                RemoveHandler DirectCast(ct, ComboBox).SelectedValueChanged, AddressOf PaintWarningControl
            End If
            If TypeOf (ct) Is DateTimePicker Then
                RemoveHandler DirectCast(ct, DateTimePicker).ValueChanged, AddressOf PaintWarningControl
            End If
            If TypeOf (ct) Is CheckBox Then
                RemoveHandler DirectCast(ct, CheckBox).CheckedChanged, AddressOf PaintWarningControl
            End If
            If TypeOf (ct) Is RadioButton Then
                RemoveHandler DirectCast(ct, RadioButton).CheckedChanged, AddressOf PaintWarningControl
            End If
            If TypeOf (ct) Is DataGridView Then
                RemoveHandler DirectCast(ct, DataGridView).CellEndEdit, AddressOf PaintWarningControl
            End If
            If TypeOf (ct) Is CheckedListBox Then
                RemoveHandler DirectCast(ct, CheckedListBox).ItemCheck, AddressOf PaintWarningControl
            End If
        Next
    End Sub

    Private Sub Enable()
        For Each ct As Control In gWatchedCtrls
            If (ct.Controls.Count = 0) Then
                SearchHandlersToSetIfDirty(ct)
            Else
                SearchHandlersToSetIfDirty(ct.Controls)
            End If
        Next
    End Sub

    ''' <summary>
    ''' After this runs, painting only updates the edit state and clicks no longer restore the
    ''' template.
    ''' </summary>
    Private Sub CleanWarningControl()
        If gCtrl Is Nothing Then
            Exit Sub
        End If
        RemoveHandler gCtrl.Click, AddressOf PaintWarningControlToOriginalColor
        gCtrl = Nothing
    End Sub

    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Cleanup runs at most once. With disposing False, nothing is released, but the flag is
        ' still set.
        If Not Me.disposedValue Then
            If disposing Then
                Disable()
                CleanWarningControl()
                gWatchedCtrls = Nothing
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
