Imports System.Reflection
Imports InovarMais.Core.[Shared]
Imports MySqlConnector
Imports SWF = System.Windows.Forms

' Shared test support: the databases (made by the program's own updater) and driving the screens as a person would.
Public Module Apoio

    Private preparada As Boolean

    ' Creates the program's databases from db/ once per run (as the start does) and returns.
    Public Sub PreparaBd()
        If preparada Then Return
        Dim bds = [Enum].GetValues(GetType(BdItem)).Cast(Of BdItem)().Where(Function(b) Not String.IsNullOrEmpty(InovarMais.Core.SQL.GetConnectionString(b)) AndAlso b <> BdItem.Sys).Distinct().ToArray()
        Dim updater As New InovarTasks.BDsUpdater(1, bds)
        If Not updater.Run(0, True) Then Throw New Exception(updater.Erro)
        preparada = True
    End Sub

    ' Runs SQL with values as parameters @p0, @p1, … and returns the last inserted id.
    Public Function Exec(bd As BdItem, sql As String, ParamArray valores As Object()) As Long
        PreparaBd()
        Using cn As New MySqlConnection(InovarMais.Core.SQL.GetConnectionString(bd)), cmd = cn.CreateCommand()
            cn.Open()
            cmd.CommandText = sql
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cmd.ExecuteNonQuery()
            Return cmd.LastInsertedId
        End Using
    End Function

    ' Reads one value with the same parameters.
    Public Function Valor(bd As BdItem, sql As String, ParamArray valores As Object()) As Object
        PreparaBd()
        Using cn As New MySqlConnection(InovarMais.Core.SQL.GetConnectionString(bd)), cmd = cn.CreateCommand()
            cn.Open()
            cmd.CommandText = sql
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Shows a control in a window, as the main form hosts a section, and lets it load.
    Public Function Mostra(controlo As Gizmox.WebGUI.Forms.Control, Optional largura As Integer = 1200, Optional altura As Integer = 800) As SWF.Form
        InovarMais.Core.Web.Style.Styler.EnableWith(GetType(ButtonStyler).Assembly) ' as the start does
        For Each f In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList() ' windows an earlier test left open (notices)
            f.Close()
        Next
        Dim janela As New SWF.Form With {.Width = largura, .Height = altura}
        controlo.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        janela.Controls.Add(controlo)
        janela.Show()
        SWF.Application.DoEvents()
        Return janela
    End Function

    ' Picks a value in a combo as a person would; when binding the list left it chosen already, the change is still seen.
    Public Sub Escolhe(combo As Gizmox.WebGUI.Forms.ComboBox, valor As Object)
        If combo.SelectedValue IsNot Nothing AndAlso CStr(combo.SelectedValue) = CStr(valor) Then combo.SelectedIndex = -1
        combo.SelectedValue = valor
    End Sub

    ' The path of a file the host's download wrote (the folder of the setting PastaDownloads, default <temp>/downloads).
    Public Function Download(nome As String) As String
        Return IO.Path.Combine(If(Global.System.Configuration.ConfigurationManager.AppSettings("PastaDownloads"), IO.Path.Combine(IO.Path.GetTempPath(), "downloads")), nome)
    End Function

    ' Finds a named control inside another (Gizmox or native).
    Public Function Acha(Of T As SWF.Control)(dentro As SWF.Control, nome As String) As T
        Return CType(dentro.Controls.Find(nome, True).First(), T)
    End Function

    ' Answers the next modal window (a message box or dialog) by running `accao` on it once it is open;
    ' e.g. Responde(Sub(f) Clica(f, "BtOk")). Returns the texts seen, filled once it has run.
    Public Function Responde(accao As Action(Of SWF.Form)) As List(Of String)
        Dim vistos As New List(Of String)
        Dim abertas = SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
        Dim t As New SWF.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim nova = SWF.Application.OpenForms.Cast(Of SWF.Form)().LastOrDefault(Function(f) Not abertas.Contains(f) AndAlso f.Visible)
                               If nova Is Nothing Then Return
                               t.Stop()
                               vistos.AddRange(Textos(nova))
                               accao(nova)
                           End Sub
        t.Start()
        Return vistos
    End Function

    ' Every text shown in a window (labels, boxes, buttons).
    Public Function Textos(janela As SWF.Control) As List(Of String)
        Dim l As New List(Of String)
        For Each c As SWF.Control In janela.Controls
            If Not String.IsNullOrEmpty(c.Text) Then l.Add(c.Text)
            l.AddRange(Textos(c))
        Next
        Return l
    End Function

    ' Clicks the named button inside a window.
    Public Sub Clica(janela As SWF.Control, nome As String)
        Dim b = janela.Controls.Find(nome, True).First()
        If TypeOf b Is Gizmox.WebGUI.Forms.Button Then DirectCast(b, Gizmox.WebGUI.Forms.Button).PerformClick() Else Invoca(b, "OnClick", EventArgs.Empty)
        SWF.Application.DoEvents()
    End Sub

    ' A person's click in the middle of the named button: no other control is drawn over it there, then it is clicked.
    Public Sub ClicaOndeSeVe(janela As SWF.Control, nome As String)
        Dim b = Acha(Of SWF.Control)(janela, nome), alvo = b.TopLevelControl
        Dim p = b.PointToScreen(New Drawing.Point(b.Width \ 2, b.Height \ 2))
        Do
            Dim f = alvo.GetChildAtPoint(alvo.PointToClient(p), SWF.GetChildAtPointSkip.Invisible)
            If f Is Nothing Then Exit Do
            alvo = f
        Loop
        If alvo IsNot b AndAlso Not b.Contains(alvo) Then Throw New Exception(nome & " is hidden under " & alvo.Name)
        Clica(janela, nome)
    End Sub

    ' A person's click on a grid cell: CellClick (and, on a check box, the value change).
    Public Sub ClicaCelula(grelha As Gizmox.WebGUI.Forms.DataGridView, coluna As Integer, linha As Integer)
        Dim nativa = DirectCast(CType(grelha, SWF.Control).Controls(0), SWF.DataGridView)
        Dim r = nativa.GetCellDisplayRectangle(coluna, linha, False)
        Dim e As New SWF.MouseEventArgs(SWF.MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        Invoca(nativa, "OnMouseDown", e)
        Invoca(nativa, "OnMouseUp", e)
        SWF.Application.DoEvents()
    End Sub

    Public Sub Invoca(alvo As Object, metodo As String, ParamArray args As Object())
        alvo.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance, Nothing, args.Select(Function(a) a.GetType()).ToArray(), Nothing).Invoke(alvo, args)
    End Sub

End Module
