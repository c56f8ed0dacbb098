Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports MySqlConnector

Namespace RGPD_UI

    ' A consulta dos acessos a dados pessoais (RGPD_Log e os seus titulares) na base de dados da ligação dada:
    ' um texto procurado no titular (nome, NIF, identificação), no utilizador ou na vista; os mais recentes primeiro.
    Public Class LogsMainViewer
        Inherits UserControl

        ''' <summary>
        ''' Set by Populate. Procura reads it, so Populate has to run before the Procurar button is
        ''' used.
        ''' </summary>
        Private _ligacao As String
        Private ReadOnly txtProcura As New TextBox With {.Name = "txtProcura", .Location = New Point(5, 5), .Size = New Size(300, 22)}
        Private WithEvents btProcurar As New Button With {.Name = "btProcurar", .Text = "Procurar", .Location = New Point(310, 4), .Size = New Size(90, 24)}
        ''' <summary>
        ''' Anchored on all four sides, so the grid resizes with the control.
        ''' </summary>
        Private ReadOnly dgLogs As New DataGridView With {.Name = "dgLogs", .Location = New Point(5, 35), .Size = New Size(985, 455), .ReadOnly = True,
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}

        Public Sub New()
            Controls.Add(dgLogs)
            Controls.Add(btProcurar)
            Controls.Add(txtProcura)
        End Sub

        Public Sub Populate(connectionString As String)
            _ligacao = connectionString
            Procura()
        End Sub

        Private Sub btProcurar_Click(sender As Object, e As EventArgs) Handles btProcurar.Click
            Procura()
        End Sub

        Private Sub Procura()
            Dim t As New DataTable
            Using c As New MySqlConnection(_ligacao), cmd As New MySqlCommand(
                "SELECT l.Data, l.Utilizador, l.Login, l.IP, l.Modulo, l.Vista, e.Nome AS Titular, e.NIF, e.NumID, l.Detalhes FROM RGPD_Log l " &
                "LEFT JOIN RGPD_Log_Entidade e ON e.Fk_RGPD_Log = l.Pk_RGPD_Log WHERE @p0 = '' OR e.Nome LIKE @p1 OR e.NIF LIKE @p1 OR e.NumID LIKE @p1 " &
                "OR l.Utilizador LIKE @p1 OR l.Login LIKE @p1 OR l.Vista LIKE @p1 ORDER BY l.Data DESC, l.Pk_RGPD_Log DESC LIMIT 1000", c)
                Dim p = txtProcura.Text.Trim()
                cmd.Parameters.AddWithValue("@p0", p)
                cmd.Parameters.AddWithValue("@p1", "%" & p & "%")
                c.Open()
                t.Load(cmd.ExecuteReader())
            End Using
            ' Each search replaces the grid's whole DataSource.
            dgLogs.DataSource = t
        End Sub

    End Class

End Namespace
