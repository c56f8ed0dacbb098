Imports System.Drawing
Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports MySqlConnector

Namespace InovarDestaques.Destaques

    ' Os nomes dos estilos (CustomStyle) dos botões do editor.
    Public Class Styler
        ''' <summary>
        ''' Each holds a CustomStyle name that PopulateForm puts on the matching button.
        ''' </summary>
        Public Property BtGravar As String
        Public Property BtNovoLogotipo As String
        Public Property BtApagarLogotipo As String
        Public Property BtPrevisualizar As String
    End Class

End Namespace

Namespace InovarDestaques

    ' O editor do que o ecrã de entrada mostra (MenuDestaquesVM): os dois avisos da aplicação na base Destaques
    ' e o logótipo da escola (Ficheiros de IDENT).
    Public Class MenuDestaques
        Inherits UserControl

        ''' <summary>
        ''' The two notices last loaded or saved; btGravar_Click sets them again only after both
        ''' rows are written.
        ''' </summary>
        Public Property Mensagem1 As Destaque
        Public Property Mensagem21 As Destaque
        Public Property PodeEditar1 As Boolean
        Public Property PodeEditar2 As Boolean

        ''' <summary>
        ''' State kept from PopulateForm for the save and logo handlers; _key is the name of the
        ''' logo's row in Ficheiros.
        ''' </summary>
        Private _ano As Integer, _app As String, _conn As String, _cor1 As Color, _cor2 As Color, _key As String
        ''' <summary>
        ''' Controls have fixed positions and sizes: notice 1 at the top, notice 2 from y 160 down,
        ''' the logo and buttons on the right from x 490.
        ''' </summary>
        Private ReadOnly ckbAtivo1 As New CheckBox With {.Name = "ckbAtivo1", .Text = "Destaque 1 activo", .Location = New Point(10, 10), .Size = New Size(300, 22)}
        Private ReadOnly txtTitulo1 As New TextBox With {.Name = "txtTitulo1", .Location = New Point(10, 35), .Size = New Size(450, 22)}
        Private ReadOnly txtTexto1 As New TextBox With {.Name = "txtTexto1", .Multiline = True, .Location = New Point(10, 60), .Size = New Size(450, 90)}
        Private ReadOnly ckbAtivo2 As New CheckBox With {.Name = "ckbAtivo2", .Text = "Destaque 2 activo", .Location = New Point(10, 160), .Size = New Size(300, 22)}
        Private ReadOnly txtTitulo2 As New TextBox With {.Name = "txtTitulo2", .Location = New Point(10, 185), .Size = New Size(450, 22)}
        Private ReadOnly txtTexto2 As New TextBox With {.Name = "txtTexto2", .Multiline = True, .Location = New Point(10, 210), .Size = New Size(450, 90)}
        Private ReadOnly pbLogotipo As New PictureBox With {.Name = "pbLogotipo", .Location = New Point(490, 10), .Size = New Size(200, 140), .SizeMode = PictureBoxSizeMode.StretchImage}
        Private WithEvents btNovoLogotipo As New Button With {.Name = "btNovoLogotipo", .Text = "Novo logótipo", .Location = New Point(490, 160), .Size = New Size(120, 26)}
        Private WithEvents btApagarLogotipo As New Button With {.Name = "btApagarLogotipo", .Text = "Apagar logótipo", .Location = New Point(620, 160), .Size = New Size(120, 26)}
        Private WithEvents btPrevisualizar As New Button With {.Name = "btPrevisualizar", .Text = "Pré-visualizar", .Location = New Point(490, 270), .Size = New Size(120, 26)}
        Private WithEvents btGravar As New Button With {.Name = "btGravar", .Text = "Gravar", .Location = New Point(620, 270), .Size = New Size(120, 26)}

        ''' <summary>
        ''' Only adds the controls; PopulateForm must run before any button is used, since the
        ''' handlers depend on the fields it sets.
        ''' </summary>
        Public Sub New()
            For Each c As Control In {ckbAtivo1, txtTitulo1, txtTexto1, ckbAtivo2, txtTitulo2, txtTexto2, pbLogotipo, btNovoLogotipo, btApagarLogotipo, btPrevisualizar, btGravar}
                Controls.Add(c)
            Next
        End Sub

        ' connEfa e userName não mudam o que se edita.
        Public Sub PopulateForm(ano As Integer, app As String, cor1 As Color, cor2 As Color, estilo As Destaques.Styler, connDestaques As String, connEfa As String, userName As String)
            ' _conn is the Destaques connection that btGravar_Click writes to.
            _ano = ano : _app = app : _conn = connDestaques : _cor1 = cor1 : _cor2 = cor2
            btGravar.CustomStyle = estilo.BtGravar : btNovoLogotipo.CustomStyle = estilo.BtNovoLogotipo
            btApagarLogotipo.CustomStyle = estilo.BtApagarLogotipo : btPrevisualizar.CustomStyle = estilo.BtPrevisualizar
            ' The notices are read from connDestaques; the logo key comes back as "Logotipo"
            ' followed by app, e.g. "LogotipoEFA" for app "EFA".
            Dim d = MenuDestaquesVM.MostraMensagemLogin(ano, app, cor1, cor2, SQL.GetConnectionString(BdItem.Ident), connDestaques)
            _key = d.Key
            Mensagem1 = d.destaque1 : Mensagem21 = d.destaque2
            PodeEditar1 = True : PodeEditar2 = True
            ' A notice with no row keeps Destaque's defaults: empty title and text, not active.
            ckbAtivo1.Checked = Mensagem1.Ativo : txtTitulo1.Text = Mensagem1.Titulo : txtTexto1.Text = Mensagem1.Texto
            ckbAtivo2.Checked = Mensagem21.Ativo : txtTitulo2.Text = Mensagem21.Titulo : txtTexto2.Text = Mensagem21.Texto
            MostraLogotipo()
        End Sub

        ''' <summary>
        ''' Builds the notices from what the controls hold now, not from Mensagem1 and Mensagem21,
        ''' so saving and preview both use unsaved edits.
        ''' </summary>
        Private Function Editados() As DestaquesLogin
            Return New DestaquesLogin With {.Key = _key, .Cor1 = _cor1, .Cor2 = _cor2,
                .destaque1 = New Destaque With {.Ativo = ckbAtivo1.Checked, .Titulo = txtTitulo1.Text, .Texto = txtTexto1.Text},
                .destaque2 = New Destaque With {.Ativo = ckbAtivo2.Checked, .Titulo = txtTitulo2.Text, .Texto = txtTexto2.Text}}
        End Function

        Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
            Dim d = Editados()
            ' One connection for both writes; each notice is a separate statement, so a failure on
            ' the second leaves the first already written.
            Using c As New MySqlConnection(_conn)
                c.Open()
                ' Numero 1 is notice 1 and 2 is notice 2, the numbering MostraMensagemLogin reads
                ' back (1 to destaque1, any other number to destaque2).
                For Each n In {1, 2}
                    Dim m = If(n = 1, d.destaque1, d.destaque2)
                    ' Upsert: when the row collides with an existing unique key it is updated in
                    ' place instead of duplicated.
                    Using cmd As New MySqlCommand("INSERT INTO Destaques (Ano, Aplicacao, Numero, Titulo, Texto, Ativo) VALUES (@a, @p, @n, @t, @x, @v) " &
                                                  "ON DUPLICATE KEY UPDATE Titulo = @t, Texto = @x, Ativo = @v", c)
                        cmd.Parameters.AddWithValue("@a", _ano) : cmd.Parameters.AddWithValue("@p", _app) : cmd.Parameters.AddWithValue("@n", n)
                        cmd.Parameters.AddWithValue("@t", m.Titulo) : cmd.Parameters.AddWithValue("@x", m.Texto) : cmd.Parameters.AddWithValue("@v", m.Ativo)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Mensagem1 = d.destaque1 : Mensagem21 = d.destaque2
            MessageBox.Show("Destaques gravados.", "Destaques", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Private Sub btNovoLogotipo_Click(sender As Object, e As EventArgs) Handles btNovoLogotipo.Click
            Dim f As New OpenFileDialog With {.Title = "Logótipo da escola"}
            ' A cancelled dialog returns before anything is written.
            If f.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
            GravaLogotipo(File.ReadAllBytes(f.File.FileName))
        End Sub

        Private Sub btApagarLogotipo_Click(sender As Object, e As EventArgs) Handles btApagarLogotipo.Click
            ' Nothing writes a null Ficheiro for the key, through the same upsert as a new logo.
            GravaLogotipo(Nothing)
        End Sub

        Private Sub GravaLogotipo(conteudo As Byte())
            ' VALUES(Ficheiro) is the value given for insertion, so an existing row takes the new
            ' content; _key and conteudo go to @p0 and @p1 in that order.
            SQL.X(BdItem.Ident, "INSERT INTO Ficheiros (Nome, Ficheiro) VALUES (@p0, @p1) ON DUPLICATE KEY UPDATE Ficheiro = VALUES(Ficheiro)", _key, conteudo)
            MostraLogotipo()
        End Sub

        Private Sub MostraLogotipo()
            ' Set again after each write, from the key and the IDENT connection.
            pbLogotipo.Image = New InovarMais.Core.Web.DBFileResourceHandler(_key, SQL.GetConnectionString(BdItem.Ident))
        End Sub

        ' O painel do ecrã de entrada com o que está escrito, antes de gravar.
        Private Sub btPrevisualizar_Click(sender As Object, e As EventArgs) Handles btPrevisualizar.Click
            ' The preview form is modal and the control fills it; VisualizarDestaqueLogin shows
            ' only the notices marked active.
            Dim v As New VisualizarDestaqueLogin With {.Dock = DockStyle.Fill}
            Dim f As New Form With {.Text = "Pré-visualização", .Size = New Size(420, 360)}
            f.Controls.Add(v)
            v.PopulateForm(Editados())
            f.ShowDialog()
        End Sub

    End Class

End Namespace
