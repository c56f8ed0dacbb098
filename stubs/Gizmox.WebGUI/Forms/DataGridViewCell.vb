' Stand-in for Gizmox.WebGUI.Forms.DataGridViewCell and DataGridViewCellStyle: the native cells, seen through an interface
Imports System.ComponentModel
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    ' every cell of a Gizmox column is one of the native cells below, which all implement this
    Public Interface DataGridViewCell
        ''' <summary>
        ''' Only Value, ToolTipText and Update are reachable through this type; the Gizmox cell
        ''' class also has members such as RowIndex, ColumnIndex, Style and OwningColumn, which
        ''' callers here reach only by casting to the native cell.
        ''' </summary>
        Property Value As Object
        Property ToolTipText As String
        Sub Update()
    End Interface

    Friend Module Celulas
        Sub Atualizar(c As SWF.DataGridViewCell)
            If c.DataGridView IsNot Nothing AndAlso c.RowIndex >= 0 Then c.DataGridView.InvalidateCell(c)
        End Sub
    End Module

    Friend Class CelulaTexto
        Inherits SWF.DataGridViewTextBoxCell
        Implements DataGridViewCell
        Private Property Valor As Object Implements DataGridViewCell.Value
            Get
                Return Value
            End Get
            Set(v As Object)
                Value = v
            End Set
        End Property
        Private Property Dica As String Implements DataGridViewCell.ToolTipText
            Get
                Return ToolTipText
            End Get
            Set(v As String)
                ToolTipText = v
            End Set
        End Property
        Public Sub Update() Implements DataGridViewCell.Update
            Atualizar(Me)
        End Sub

        ' a cell of no set value type takes the typed text as it is when it isn't of the type of the value it replaces
        ' (Mono refused it, e.g. "abc" over a number, and the edit never ended)
        Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As SWF.DataGridViewCellStyle, formattedValueTypeConverter As TypeConverter, valueTypeConverter As TypeConverter) As Object
            Try
                Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
            Catch ex As Exception When ValueType Is GetType(Object)
                Return formattedValue
            End Try
        End Function
    End Class

    Friend Class CelulaVerificacao
        Inherits SWF.DataGridViewCheckBoxCell
        Implements DataGridViewCell
        Private Property Valor As Object Implements DataGridViewCell.Value
            Get
                Return Value
            End Get
            Set(v As Object)
                Value = v
            End Set
        End Property
        Private Property Dica As String Implements DataGridViewCell.ToolTipText
            Get
                Return ToolTipText
            End Get
            Set(v As String)
                ToolTipText = v
            End Set
        End Property
        Public Sub Update() Implements DataGridViewCell.Update
            Atualizar(Me)
        End Sub
    End Class

    ' shows and takes the DisplayMember of the item whose ValueMember is the value (Mono's cell shows the raw value)
    Friend Class CelulaCombo
        Inherits SWF.DataGridViewComboBoxCell
        Implements DataGridViewCell

        Private Function Procurar(v As Object, de As String, para As String) As Object
            Dim lista = TryCast(SWF.ListBindingHelper.GetList(DataSource), IList)
            If lista Is Nothing OrElse v Is Nothing Then Return Nothing
            For Each i In lista
                If String.Equals(Convert.ToString(Campo(i, de)), Convert.ToString(v)) Then Return Campo(i, para)
            Next
            Return Nothing
        End Function

        Private Shared Function Campo(i As Object, membro As String) As Object
            If String.IsNullOrEmpty(membro) Then Return i
            Return TypeDescriptor.GetProperties(i)(membro).GetValue(i)
        End Function

        Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As SWF.DataGridViewCellStyle, valueTypeConverter As TypeConverter, formattedValueTypeConverter As TypeConverter, context As SWF.DataGridViewDataErrorContexts) As Object
            Return If(Procurar(value, ValueMember, DisplayMember), MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context))
        End Function

        Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As SWF.DataGridViewCellStyle, formattedValueTypeConverter As TypeConverter, valueTypeConverter As TypeConverter) As Object
            Return If(Procurar(formattedValue, DisplayMember, ValueMember), MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter))
        End Function

        Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As SWF.DataGridViewCellStyle)
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            Dim cb = TryCast(DataGridView.EditingControl, SWF.ComboBox), v = GetValue(rowIndex)
            If cb IsNot Nothing AndAlso DataSource IsNot Nothing AndAlso v IsNot Nothing Then cb.SelectedValue = v
        End Sub
        Private Property Valor As Object Implements DataGridViewCell.Value
            Get
                Return Value
            End Get
            Set(v As Object)
                Value = v
            End Set
        End Property
        Private Property Dica As String Implements DataGridViewCell.ToolTipText
            Get
                Return ToolTipText
            End Get
            Set(v As String)
                ToolTipText = v
            End Set
        End Property
        Public Sub Update() Implements DataGridViewCell.Update
            Atualizar(Me)
        End Sub
    End Class

    Friend Class CelulaBotao
        Inherits SWF.DataGridViewButtonCell
        Implements DataGridViewCell
        Private Property Valor As Object Implements DataGridViewCell.Value
            Get
                Return Value
            End Get
            Set(v As Object)
                Value = v
            End Set
        End Property
        Private Property Dica As String Implements DataGridViewCell.ToolTipText
            Get
                Return ToolTipText
            End Get
            Set(v As String)
                ToolTipText = v
            End Set
        End Property
        Public Sub Update() Implements DataGridViewCell.Update
            Atualizar(Me)
        End Sub
        ' the column's text (the native cell would look for a native button column)
        Protected Overrides Function GetValue(rowIndex As Integer) As Object
            Dim c = TryCast(OwningColumn, DataGridViewButtonColumn)
            If c IsNot Nothing AndAlso c.UseColumnTextForButtonValue Then Return c.Text
            Return MyBase.GetValue(rowIndex)
        End Function
    End Class

    Friend Class CelulaImagem
        Inherits SWF.DataGridViewImageCell
        Implements DataGridViewCell
        Private Property Valor As Object Implements DataGridViewCell.Value
            Get
                Return Value
            End Get
            Set(v As Object)
                Value = v
            End Set
        End Property
        Private Property Dica As String Implements DataGridViewCell.ToolTipText
            Get
                Return ToolTipText
            End Get
            Set(v As String)
                ToolTipText = v
            End Set
        End Property
        Public Sub Update() Implements DataGridViewCell.Update
            Atualizar(Me)
        End Sub
        ' Mono's clone forgets the layout
        Public Overrides Function Clone() As Object
            Dim c = CType(MyBase.Clone(), CelulaImagem)
            c.ImageLayout = ImageLayout
            Return c
        End Function
        ' a cell without a value shows the column's image
        Protected Overrides Function GetValue(rowIndex As Integer) As Object
            Dim v = MyBase.GetValue(rowIndex)
            Dim c = TryCast(OwningColumn, DataGridViewImageColumn)
            Return If(v Is Nothing AndAlso c IsNot Nothing, c.Imagem, v)
        End Function
    End Class

    Public Class DataGridViewCellStyle
        Inherits SWF.DataGridViewCellStyle

        Public Shadows Property Alignment As DataGridViewContentAlignment
            Get
                Return CType(MyBase.Alignment, DataGridViewContentAlignment)
            End Get
            Set(value As DataGridViewContentAlignment)
                MyBase.Alignment = CType(value, SWF.DataGridViewContentAlignment)
            End Set
        End Property

        Public Shadows Property WrapMode As DataGridViewTriState
            Get
                Return CType(MyBase.WrapMode, DataGridViewTriState)
            End Get
            Set(value As DataGridViewTriState)
                MyBase.WrapMode = CType(value, SWF.DataGridViewTriState)
            End Set
        End Property

        Public Shadows Property Padding As Padding
            Get
                Return Padding.De(MyBase.Padding)
            End Get
            Set(value As Padding)
                MyBase.Padding = value.Nativo
            End Set
        End Property
    End Class

End Namespace
