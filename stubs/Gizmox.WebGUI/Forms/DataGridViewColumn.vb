' Stand-in for Gizmox.WebGUI.Forms.DataGridViewBand, DataGridViewColumn with its column types, and DataGridViewColumnHeaderCell
Imports Gizmox.WebGUI.Common.Resources
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    ' the native band can't be subclassed: Gizmox columns and rows implement this
    Public Interface DataGridViewBand
        ''' <summary>
        ''' Only these two members are reachable through the band type; the Gizmox band class also
        ''' has members such as Index, Visible, ReadOnly and DefaultCellStyle, which here come from
        ''' the native column or row itself.
        ''' </summary>
        Property DefaultHeaderCellType As Type
        Property Tag As Object
    End Interface

    Public Class DataGridViewColumnHeaderCell
        Inherits SWF.DataGridViewColumnHeaderCell
    End Class

    ' base of the Gizmox column types: a native column whose cell template is a native cell (DataGridViewCell.vb)
    Public MustInherit Class DataGridViewColumn
        Inherits SWF.DataGridViewColumn
        Implements DataGridViewBand

        Protected Sub New(modelo As SWF.DataGridViewCell)
            MyBase.New(modelo)
        End Sub

        Private Property TipoCabecalho As Type Implements DataGridViewBand.DefaultHeaderCellType
            Get
                Return DefaultHeaderCellType
            End Get
            Set(value As Type)
                DefaultHeaderCellType = value
            End Set
        End Property

        Private Property Etiqueta As Object Implements DataGridViewBand.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property

        Public Shadows Property AutoSizeMode As DataGridViewAutoSizeColumnMode
            Get
                Return CType(MyBase.AutoSizeMode, DataGridViewAutoSizeColumnMode)
            End Get
            Set(value As DataGridViewAutoSizeColumnMode)
                MyBase.AutoSizeMode = CType(value, SWF.DataGridViewAutoSizeColumnMode)
            End Set
        End Property

        Public Shadows Property Resizable As DataGridViewTriState
            Get
                Return CType(MyBase.Resizable, DataGridViewTriState)
            End Get
            Set(value As DataGridViewTriState)
                MyBase.Resizable = CType(value, SWF.DataGridViewTriState)
            End Set
        End Property

        ' a change to the cell template and to this column's cells already in the grid
        Protected Sub NasCelulas(Of T As SWF.DataGridViewCell)(acao As Action(Of T))
            acao(CType(CellTemplate, T))
            If DataGridView Is Nothing OrElse Index < 0 Then Return
            For Each r As SWF.DataGridViewRow In DataGridView.Rows
                acao(CType(r.Cells(Index), T))
            Next
        End Sub

        Protected Sub Centrar()
            DefaultCellStyle.Alignment = SWF.DataGridViewContentAlignment.MiddleCenter
        End Sub
    End Class

    Public Class DataGridViewTextBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New CelulaTexto())
            MyBase.SortMode = SWF.DataGridViewColumnSortMode.Automatic
        End Sub

        Public Shadows Property SortMode As DataGridViewColumnSortMode
            Get
                Return CType(MyBase.SortMode, DataGridViewColumnSortMode)
            End Get
            Set(value As DataGridViewColumnSortMode)
                MyBase.SortMode = CType(value, SWF.DataGridViewColumnSortMode)
            End Set
        End Property
    End Class

    Public Class DataGridViewCheckBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New CelulaVerificacao())
            Centrar()
        End Sub
    End Class

    Public Class DataGridViewComboBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New CelulaCombo())
        End Sub

        Private ReadOnly Property Modelo As SWF.DataGridViewComboBoxCell
            Get
                Return CType(CellTemplate, SWF.DataGridViewComboBoxCell)
            End Get
        End Property

        ''' <summary>
        ''' Choices come only from a data source here: this column has no Items collection, which
        ''' the Gizmox combo box column has.
        ''' </summary>
        Public Property DataSource As Object
            Get
                Return Modelo.DataSource
            End Get
            Set(value As Object)
                NasCelulas(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.DataSource = value)
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return Modelo.DisplayMember
            End Get
            Set(value As String)
                NasCelulas(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.DisplayMember = value)
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return Modelo.ValueMember
            End Get
            Set(value As String)
                NasCelulas(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.ValueMember = value)
            End Set
        End Property

        Public Property AutoComplete As Boolean
            Get
                Return Modelo.AutoComplete
            End Get
            Set(value As Boolean)
                NasCelulas(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.AutoComplete = value)
            End Set
        End Property

        Public Property DisplayStyleForCurrentCellOnly As Boolean
            Get
                Return Modelo.DisplayStyleForCurrentCellOnly
            End Get
            Set(value As Boolean)
                NasCelulas(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.DisplayStyleForCurrentCellOnly = value)
            End Set
        End Property
    End Class

    Public Class DataGridViewButtonColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New CelulaBotao())
            Centrar()
        End Sub

        ' read by the button cells (CelulaBotao.GetValue)
        Public Property Text As String
        Public Property UseColumnTextForButtonValue As Boolean
    End Class

    Public Class DataGridViewImageColumn
        Inherits DataGridViewColumn

        Private mImage As ResourceHandle
        Friend Imagem As System.Drawing.Image ' shown by cells without a value (CelulaImagem.GetValue)

        Public Sub New()
            MyBase.New(New CelulaImagem())
        End Sub

        Public Property Image As ResourceHandle
            Get
                Return mImage
            End Get
            Set(value As ResourceHandle)
                mImage = value
                Imagem = If(value Is Nothing, Nothing, value.ToImage())
                If DataGridView IsNot Nothing Then DataGridView.InvalidateColumn(Index)
            End Set
        End Property

        Public Property ImageLayout As DataGridViewImageCellLayout
            Get
                Return CType(CType(CellTemplate, SWF.DataGridViewImageCell).ImageLayout, DataGridViewImageCellLayout)
            End Get
            Set(value As DataGridViewImageCellLayout)
                NasCelulas(Of SWF.DataGridViewImageCell)(Sub(c) c.ImageLayout = CType(value, SWF.DataGridViewImageCellLayout))
            End Set
        End Property
    End Class

End Namespace
