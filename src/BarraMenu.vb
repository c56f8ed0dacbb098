' A menu bar of tab-like labels. On load, each label gets a MenuItem value in its Tag and a shared
' Click handler. A click highlights that label, reads its MenuItem back from the Tag and publishes
' a MenuClicado message with the SessionId on Bus.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms

Public Class BarraMenu
    ' not selected
    Dim NotSelectedColorForTab As Color = Color.DarkGray
    Dim NotSelectedColorForText As Color = Color.Black

    ' selected (after click)
    Dim SelectedColorForText As Color = Color.White
    Dim SelectedColorForTab As Color = Color.Gray


    ''' <summary>
    ''' Resets every label in FlowLayoutPanel1 to the unselected colours, leaving none highlighted.
    ''' </summary>
    Sub DesmarcaLabels()
        For Each ctrl As Control In Me.FlowLayoutPanel1.Controls
            If TypeOf ctrl Is Label Then
                ctrl.BackColor = NotSelectedColorForTab
                ctrl.ForeColor = NotSelectedColorForText
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets all labels first, so only the clicked one stays highlighted.
    ''' </summary>
    Private Sub SelectMe(lbl As Label)
        For Each ctrl As Control In Me.FlowLayoutPanel1.Controls
            If TypeOf ctrl Is Label Then
                ctrl.BackColor = NotSelectedColorForTab
                ctrl.ForeColor = NotSelectedColorForText
            End If
        Next

        lbl.BackColor = SelectedColorForTab
        lbl.ForeColor = SelectedColorForText
    End Sub

    Private Sub LabelClickHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lbl As Label = TryCast(sender, Label)
        If lbl Is Nothing Then Exit Sub
        SelectMe(lbl)
        ' Relies on the Tag value stored in BarraMenu_Load.
        Dim Opcao As MenuItem = CType(CInt(lbl.Tag), MenuItem)

        Bus.Publish(Of Msg.MenuClicado)(New Msg.MenuClicado(SessionId, Opcao))
    End Sub

    Private Sub BarraMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblAlunos.Tag = MenuItem.Alunos
        Me.LblInicial.Tag = MenuItem.Inicial
        Me.lblTurmas.Tag = MenuItem.Turmas
        Me.lblSumarios.Tag = MenuItem.Sumarios
        Me.lblDiversos.Tag = MenuItem.Diversos
        Me.lblSair.Tag = MenuItem.Sair
        Me.lblActas.Tag = MenuItem.Actas
        Me.lblGestao.Tag = MenuItem.AreaGestao

        ' Only labels already in FlowLayoutPanel1 at load get the handler.
        For Each ctrl As Control In Me.FlowLayoutPanel1.Controls
            If TypeOf ctrl Is Label Then
                AddHandler ctrl.Click, AddressOf LabelClickHandler
            End If
        Next

        ' For this user type, only Sumarios and Sair remain visible of the tagged labels.
        If UserHelper.TipoUtilizadorProgramaConsulta Then
            lblAlunos.Visible = False
            LblInicial.Visible = False
            lblTurmas.Visible = False
            lblDiversos.Visible = False
            lblActas.Visible = False
            lblGestao.Visible = False
        End If
    End Sub

End Class
