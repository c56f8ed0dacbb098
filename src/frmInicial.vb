' Main web-form shell that swaps a content panel between one control per menu item. On load it
' fills the version labels, sets the active school year and subscribes to the bus for MenuClicado
' messages. React passes each message's item to GetControlFromPanel, which builds each control
' once, caches it in allControls and afterwards only brings it back to the front. FazReset
' rebuilds the Diversos control when its settings raise Reset.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Common
Imports InovarMais.Core
Imports InovarDal.DALEducacaoFormacaoAdultos

Public Class frmInicial
    Inherits FormBase
    Implements Bus.IHandle(Of Msg.MenuClicado)

    ''' <summary>
    ''' Holds one control per menu item for the form's lifetime. Dictionary.Add throws on a
    ''' duplicate key, so entries are only added after ContainsKey has ruled one out.
    ''' </summary>
    Private allControls As New Dictionary(Of MenuItem, UserControl)

    Private Sub frmInicial_Load(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips all runtime setup in the designer, where session, database and bus are not
        ' available.
        If Me.IsInDesignMode Then Exit Sub

        Dim minorVersion As String
        Dim versaoBaseDados As String

        minorVersion = My.Application.Info.Version.Major.ToString & "." & Utils.DaMinorVersion(My.Application.Info.Version.Minor.ToString) 'Minor version

        Dim p As New Utils()
        versaoBaseDados = p.DaVersaoBaseDados(1)

        Me.Cabecalho.BackColor = System.Drawing.ColorTranslator.FromHtml("#02566A")
        Me.PnlFooter.BackColor = System.Drawing.ColorTranslator.FromHtml("#02566A")
        ' For example, Major 3 and Revision 12 give "3.<minor> r12 (BD: <db version>)", where the
        ' minor part comes from Utils.DaMinorVersion.
        Me.lblVersao.Text = minorVersion & " r" & My.Application.Info.Version.Revision & " (BD: " & versaoBaseDados & ")"
        Me.Text = Me.Text & " (" & Utils.ConstroiVersaoDoPrograma(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, True) & ")"


        LblApoioCliente.Visible = UserHelper.TipoUtilizadorProgramaAdministrador


        AddHandler btColapsar.Click, AddressOf Mostrar_Ocultar

        Dim confDiversos As ConfiguracaoDiversos
        confDiversos = New ConfiguracaoDiversos()


        ' Global variables are loaded before the school year is set and before the bus
        ' registration. This way no menu message can arrive before setup is done.
        Vars.Variaveis.CarregaVariaveisGlobais()
        UserHelper.AnoLectivoInteiro = confDiversos.AnoLectivoActivo
        ' An active year of 0 means none is set, so the configured school year is used instead.
        If confDiversos.AnoLectivoActivo = 0 Then
            UserHelper.AnoLectivoInteiro = confDiversos.AnoLectivo
        End If


        'Regista Bus
        Bus.Register(Of Msg.MenuClicado)(Me)

    End Sub

    Public Function GetControlFromPanel(item As MenuItem) As UserControl
        Dim I As Integer
        Dim controlo As Control
        ' Each pass takes the control at index 0 of Conteudo, sends it back and hides it, so the
        ' chosen control can then be shown on top.
        For I = 0 To Conteudo.Controls.Count - 1
            controlo = Conteudo.Controls.Item(0)
            controlo.SendToBack()
            controlo.Visible = False
        Next

        ' If we already instantiated this UserControl,
        ' return the previous instance from Dictionary.
        If allControls.ContainsKey(item) Then
            allControls(item).BringToFront()
            allControls(item).Visible = True
            Return allControls(item)
        End If

        ' If we haven't already created an instance of this UserControl, do so here using a case switch statement.
        Select Case item
            Case MenuItem.Inicial
                ' This choice is made only when Inicial is first built. A later change to
                ' SumariosPorDisciplina does not replace the cached control.
                If UserHelper.SumariosPorDisciplina Then
                    Dim menuDisc As MenuInicioPorDisciplina
                    menuDisc = New MenuInicioPorDisciplina
                    menuDisc.Dock = DockStyle.Fill
                    allControls.Add(item, menuDisc)
                    Conteudo.Controls.Add(menuDisc)
                    menuDisc.Populate()
                    Return menuDisc
                Else
                    Dim menuInicio As MenuInicio
                    menuInicio = New MenuInicio
                    menuInicio.Dock = DockStyle.Fill
                    allControls.Add(item, menuInicio)
                    Conteudo.Controls.Add(menuInicio)
                    menuInicio.Populate()
                    Return menuInicio
                End If


            Case MenuItem.Alunos
                Dim control As MenuAlunos
                control = New MenuAlunos
                control.Dock = DockStyle.Fill
                allControls.Add(item, control)
                Conteudo.Controls.Add(control)
                control.PopulateForm()
                Return control

            Case MenuItem.Turmas
                Dim control As MenuTurmas
                control = New MenuTurmas
                control.Dock = DockStyle.Fill
                allControls.Add(item, control)
                Conteudo.Controls.Add(control)
                control.PopulateForm()
                Return control

            Case MenuItem.Sumarios
                Dim control As MenuSumarios
                control = New MenuSumarios
                control.Dock = DockStyle.Fill
                allControls.Add(item, control)
                Conteudo.Controls.Add(control)
                control.PopulateForm()
                Return control


            Case MenuItem.Actas
                Dim control As MenuActas
                control = New MenuActas
                control.Dock = DockStyle.Fill
                allControls.Add(item, control)
                Conteudo.Controls.Add(control)
                control.PopulateForm()
                Return control

            Case MenuItem.AreaGestao
                Dim control As MenuGestao
                control = New MenuGestao
                control.Dock = DockStyle.Fill
                allControls.Add(item, control)
                Conteudo.Controls.Add(control)
                control.PopulateForm()
                Return control

            Case MenuItem.Diversos
                Dim control As MenuDiversos
                control = New MenuDiversos
                control.Dock = DockStyle.Fill
                allControls.Add(item, control)
                ' Wires the settings control's Reset event so that FazReset can rebuild this whole
                ' control.
                AddHandler control.DadosConfiguracoes1.Reset, AddressOf FazReset
                Conteudo.Controls.Add(control)
                control.PopulateForm()
                Return control

            ' An unknown item returns Nothing, and the panel's children stay hidden.
            Case Else
                ' Do nothing.
                Return Nothing
        End Select

    End Function

    Private Sub FazReset()
        'Chamado quando o reset chamado no menu diversos
        Dim antigo As UserControl = Nothing
        ' The old entry is removed from the cache before GetControlFromPanel is called. Otherwise
        ' that call would return the disposed instance instead of creating, wiring and populating
        ' a new one.
        If Me.allControls.TryGetValue(MenuItem.Diversos, antigo) Then
            Me.allControls.Remove(MenuItem.Diversos)
            antigo.Dispose()
        End If
        Me.GetControlFromPanel(MenuItem.Diversos)
    End Sub

    Public ReadOnly Property Identity As String Implements Bus.IHandle(Of EducacaoFormacaoAdultos.Msg.MenuClicado).Identity
        Get
            ' The session id is the handler's identity on the bus.
            Return Me.SessionId
        End Get
    End Property

    Public Sub React(message As Msg.MenuClicado) Implements Bus.IHandle(Of EducacaoFormacaoAdultos.Msg.MenuClicado).React
        GetControlFromPanel(message.Item)
    End Sub

    Private Sub Mostrar_Ocultar(sender As Object, e As System.EventArgs)
        ' Toggles the header and moves the content panel by the same 130 pixels. Shown gives top
        ' 139 and height minus 130. Hidden gives top 9 and height plus 130. Each toggle undoes the
        ' previous one, which assumes the header starts visible with the panel at 139.
        Cabecalho.Visible = Not Cabecalho.Visible
        If Cabecalho.Visible = True Then
            Conteudo.Location = New System.Drawing.Point(Conteudo.Location.X, 139)
            Conteudo.Height = Conteudo.Height - 130
        Else
            Conteudo.Location = New System.Drawing.Point(Conteudo.Location.X, 9)
            Conteudo.Height = Conteudo.Height + 130
        End If
    End Sub
End Class
