' Stand-in for Gizmox.WebGUI.Forms.DataGridViewRow and DataGridViewRowCollection: native rows the grid creates from its row template
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Class DataGridViewRow
        Inherits SWF.DataGridViewRow
        Implements DataGridViewBand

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

        ' a row made from the template has its own style (Mono's copy shares the template's: one row's colour was every row's)
        Public Overrides Function Clone() As Object
            Dim r = CType(MyBase.Clone(), DataGridViewRow)
            If HasDefaultCellStyle Then r.DefaultCellStyle = New SWF.DataGridViewCellStyle(DefaultCellStyle)
            Return r
        End Function
    End Class

    ' the native grid's Rows (DataGridView.GrelhaNativa.CreateRowsInstance)
    Public Class DataGridViewRowCollection
        Inherits SWF.DataGridViewRowCollection

        Public Sub New(dataGridView As SWF.DataGridView)
            MyBase.New(dataGridView)
        End Sub

        Default Public Shadows ReadOnly Property Item(index As Integer) As DataGridViewRow
            Get
                Return CType(MyBase.Item(index), DataGridViewRow)
            End Get
        End Property

        ' as in the framework, values beyond the grid's columns are left out (Mono's grid throws)
        Public Overloads Function Add(ParamArray values As Object()) As Integer
            Dim n = DataGridView.Columns.Count
            Return MyBase.Add(If(values IsNot Nothing AndAlso values.Length > n, values.Take(n).ToArray(), values))
        End Function
    End Class

End Namespace
