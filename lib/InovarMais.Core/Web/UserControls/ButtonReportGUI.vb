Imports Gizmox.WebGUI.Forms

Namespace InovarMais.Core.Web.UserControls

    ' One clickable report button; SessionId and SendFile come from UserControlBase
    Public Class ButtonReportGUI
        Inherits UserControlBase

        ''' <summary>
        ''' WithEvents lets btPrint_Click be wired by its Handles clause.
        ''' </summary>
        Private WithEvents btPrint As New Button
        Private ReadOnly ToolTip1 As New ToolTip
        Private acaoImprimir As Action

        Public Sub New()
            MyBase.New()
            btPrint.Dock = DockStyle.Fill
            Me.Controls.Add(btPrint)
            ' A default size for one small button, 46 by 25 pixels; the docked button fills
            ' whatever size the control is given.
            Me.Size = New Drawing.Size(46, 25)
        End Sub

        Public Property NomeOriginalBotao As String

        Public Property ButtonText As String
            Get
                Return btPrint.Text
            End Get
            Set(value As String)
                btPrint.Text = value
            End Set
        End Property

        Public Property ButtonToolTip As String
            Get
                ' The tooltip text is held by ToolTip1, keyed by the button, not by the button
                ' itself.
                Return ToolTip1.GetToolTip(btPrint)
            End Get
            Set(value As String)
                ToolTip1.SetToolTip(btPrint, value)
            End Set
        End Property

        Public Sub SetActionToPrintClick(action As Action)
            ' Replaces any earlier action; passing Nothing makes later clicks do nothing.
            acaoImprimir = action
        End Sub

        Private Sub btPrint_Click(sender As Object, e As EventArgs) Handles btPrint.Click
            ' With no action set, a click is ignored instead of failing.
            If acaoImprimir IsNot Nothing Then acaoImprimir()
        End Sub

    End Class

End Namespace
