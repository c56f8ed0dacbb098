Imports Gizmox.WebGUI.Forms
Imports System.ComponentModel

Public Class BarraImpressoes


    ''' <summary>
    ''' Clears the panel and then adds each button in the given order. Each IAmReportButton must
    ''' also be a UserControl, because TryCast yields Nothing otherwise.
    ''' </summary>
    Public Sub PopulateForm(ByVal botoes As IEnumerable(Of IAmReportButton))
        Me.FlowLayoutPanel1.Controls.Clear()
        For Each btn As IAmReportButton In botoes
            Dim reportControl = TryCast(btn, UserControl)
            Me.FlowLayoutPanel1.Controls.Add(reportControl)
        Next
        ' Every call attaches another Disposed handler. Each one clears the panel again when the
        ' bar is disposed.
        AddHandler Me.Disposed, AddressOf CleanMe
    End Sub
    Sub New()
        MyBase.New
        InitializeComponent()
    End Sub

    Private Sub btListagemReports_Click(sender As Object, e As EventArgs) Handles btListagemReports.Click
        ' Hands this bar's own Controls collection to PrintHelper.ListagemRelatorios.
        PrintHelper.ListagemRelatorios(Me.Controls)
    End Sub

    Sub CleanMe(sender As Object, e As EventArgs)
        Me.FlowLayoutPanel1.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and sets the visibility of report buttons, keyed by
    ''' ctrl.ToString(). A button is hidden only when its key is present and maps to False. For
    ''' example, {"A": False} hides "A", while "B" with no entry stays visible.
    ''' </summary>
    Private Sub RefreshMe(ByVal container As Control, btns As Dictionary(Of String, Boolean))
        For Each ctrl As Control In container.Controls

            If ctrl.HasChildren Then RefreshMe(ctrl, btns)
            If TypeOf ctrl Is IAmReportButton Then
                ctrl.Visible = If(btns.ContainsKey(ctrl.ToString()) AndAlso btns(ctrl.ToString()) = False, False, True)
            End If
        Next
    End Sub


End Class
