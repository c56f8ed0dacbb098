' Stand-in for Gizmox.WebGUI.Forms containers: Panel, Splitter, GroupBox, FlowLayoutPanel, TableLayoutPanel, SplitContainer, TabControl, TabPage
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Class Panel
        Inherits Control
    End Class

    ' a plain bar (a native splitter only works beside the controls it resizes)
    Public Class Splitter
        Inherits Control
    End Class

    Public Class GroupBox
        Inherits Control
        Private ReadOnly g As New SWF.GroupBox

        Public Sub New()
            Hospedar(g)
            ChildHost = g
        End Sub

        Public Property FlatStyle As FlatStyle
            Get
                Return CType(g.FlatStyle, FlatStyle)
            End Get
            Set(value As FlatStyle)
                g.FlatStyle = CType(value, SWF.FlatStyle)
            End Set
        End Property
    End Class

    Public Class FlowLayoutPanel
        Inherits Control
        Private ReadOnly f As New SWF.FlowLayoutPanel

        Public Sub New()
            Hospedar(f)
            ChildHost = f
        End Sub

        Public Property FlowDirection As FlowDirection
            Get
                Return CType(f.FlowDirection, FlowDirection)
            End Get
            Set(value As FlowDirection)
                f.FlowDirection = CType(value, SWF.FlowDirection)
            End Set
        End Property

        Public Property WrapContents As Boolean
            Get
                Return f.WrapContents
            End Get
            Set(value As Boolean)
                f.WrapContents = value
            End Set
        End Property
    End Class

    Public Class TableLayoutPanel
        Inherits Control
        Private ReadOnly t As New SWF.TableLayoutPanel

        Public Sub New()
            Hospedar(t)
            ChildHost = t
        End Sub

        Public Class TableControls
            Inherits ControlCollection
            Public Sub New(dono As Control)
                MyBase.New(dono)
            End Sub
            Public Overloads Sub Add(c As SWF.Control, column As Integer, row As Integer)
                CType(Nativa, SWF.TableLayoutControlCollection).Add(c, column, row)
            End Sub
        End Class

        Protected Overrides Function CriarControls() As ControlCollection
            Return New TableControls(Me)
        End Function

        Public Shadows ReadOnly Property Controls As TableControls
            Get
                Return CType(MyBase.Controls, TableControls)
            End Get
        End Property

        Public Property ColumnCount As Integer
            Get
                Return t.ColumnCount
            End Get
            Set(value As Integer)
                t.ColumnCount = value
            End Set
        End Property

        Public Property RowCount As Integer
            Get
                Return t.RowCount
            End Get
            Set(value As Integer)
                t.RowCount = value
            End Set
        End Property

        Public ReadOnly Property ColumnStyles As SWF.TableLayoutColumnStyleCollection
            Get
                Return t.ColumnStyles
            End Get
        End Property

        Public ReadOnly Property RowStyles As SWF.TableLayoutRowStyleCollection
            Get
                Return t.RowStyles
            End Get
        End Property

        Public Sub SetColumnSpan(c As SWF.Control, value As Integer)
            t.SetColumnSpan(c, value)
        End Sub

        Public Sub SetRowSpan(c As SWF.Control, value As Integer)
            t.SetRowSpan(c, value)
        End Sub
    End Class

    Public Class SplitContainer
        Inherits Control
        Private ReadOnly s As New SWF.SplitContainer

        Public Sub New()
            Hospedar(s)
        End Sub

        Public ReadOnly Property Panel1 As SWF.SplitterPanel
            Get
                Return s.Panel1
            End Get
        End Property

        Public ReadOnly Property Panel2 As SWF.SplitterPanel
            Get
                Return s.Panel2
            End Get
        End Property

        Public Property SplitterDistance As Integer
            Get
                Return s.SplitterDistance
            End Get
            Set(value As Integer)
                s.Size = Size ' the docked native one may not have its size yet
                s.SplitterDistance = value
            End Set
        End Property
    End Class

    ' a page of a TabControl: shown inside a native tab page; Visible False hides its tab
    Public Class TabPage
        Inherits Control
        Friend ReadOnly Pagina As New SWF.TabPage
        Friend Dono As TabControl
        Private mVisivel As Boolean = True

        Public Sub New()
            MyBase.Dock = SWF.DockStyle.Fill
            Pagina.Controls.Add(Me)
        End Sub

        ' a page always fills its tab; the Dock the designers give it is ignored
        Public Shadows Property Dock As DockStyle
            Get
                Return DockStyle.Fill
            End Get
            Set(value As DockStyle)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return Pagina.Text
            End Get
            Set(value As String)
                Pagina.Text = value
            End Set
        End Property

        Public Shadows Property Visible As Boolean
            Get
                Return mVisivel
            End Get
            Set(value As Boolean)
                mVisivel = value
                If Dono IsNot Nothing Then Dono.Mostrar()
            End Set
        End Property
    End Class

    ' indexes count every page, hidden or not
    Public Class TabControl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize
        Private ReadOnly t As New SWF.TabControl
        Friend ReadOnly Paginas As New List(Of TabPage)
        Public Event SelectedIndexChanged As EventHandler

        ' the hidden pages are out of the native control: they are disposed with it too
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Paginas.ForEach(Sub(p) p.Dispose())
            MyBase.Dispose(disposing)
        End Sub

        Public Sub New()
            Hospedar(t)
            AddHandler t.SelectedIndexChanged, Sub(s, e) If Not mReselecao Then RaiseEvent SelectedIndexChanged(Me, e)
        End Sub

        Private mReselecao As Boolean

        Private Class Pages
            Inherits ControlCollection
            Public Sub New(dono As Control)
                MyBase.New(dono)
            End Sub
            Public Overrides Sub Add(c As SWF.Control)
                Dim p = CType(c, TabPage), tc = CType(Dono, TabControl)
                p.Dono = tc
                tc.Paginas.Add(p)
                tc.Mostrar()
            End Sub
            Protected Overrides Function Lista() As List(Of Control)
                Return CType(Dono, TabControl).Paginas.Cast(Of Control)().ToList()
            End Function
        End Class

        Protected Overrides Function CriarControls() As ControlCollection
            Return New Pages(Me)
        End Function

        ' the native tabs: the visible pages, in order
        Friend Sub Mostrar()
            Dim sel = t.SelectedTab, k = 0
            For Each p In Paginas
                If p.Visible Then
                    If t.TabPages.IndexOf(p.Pagina) <> k Then
                        t.TabPages.Remove(p.Pagina)
                        t.TabPages.Insert(k, p.Pagina)
                    End If
                    k += 1
                ElseIf t.TabPages.Contains(p.Pagina) Then
                    t.TabPages.Remove(p.Pagina)
                End If
            Next
            If sel IsNot Nothing AndAlso t.TabPages.Contains(sel) Then t.SelectedTab = sel
            If t.SelectedTab IsNot Nothing Then t.SelectedTab.Visible = True
            If t.SelectedTab IsNot Nothing AndAlso Not t.SelectedTab.Visible AndAlso t.Created Then
                ' the native control shows the page that takes a removed selected one's place only when the selection changes
                Dim i = t.SelectedIndex
                mReselecao = True
                t.SelectedIndex = -1
                t.SelectedIndex = i
                mReselecao = False
            End If
            ' hiding the selected page selects another one
            If sel IsNot Nothing AndAlso t.SelectedTab IsNot Nothing AndAlso t.SelectedTab IsNot sel Then RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return Paginas.FindIndex(Function(p) p.Pagina Is t.SelectedTab)
            End Get
            Set(value As Integer)
                ' A value of -1, a value out of range or the index of a hidden page is ignored
                ' here, and the current selection stays. Windows Forms' TabControl takes -1 as
                ' clearing the selection.
                If value >= 0 AndAlso value < Paginas.Count AndAlso Paginas(value).Visible Then t.SelectedTab = Paginas(value).Pagina
            End Set
        End Property

        Public Property SelectedTab As TabPage
            Get
                Return Paginas.Find(Function(p) p.Pagina Is t.SelectedTab)
            End Get
            Set(value As TabPage)
                If value IsNot Nothing AndAlso value.Visible Then t.SelectedTab = value.Pagina
            End Set
        End Property

        ' the designers bracket their setup with these
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Property Alignment As TabAlignment
            Get
                Return CType(t.Alignment, TabAlignment)
            End Get
            Set(value As TabAlignment)
                t.Alignment = CType(value, SWF.TabAlignment)
            End Set
        End Property
    End Class

End Namespace
