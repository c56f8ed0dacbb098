Imports System.Data

Namespace InovarMais.Core

    Public Module Gui
        ' binds a combo to a DataTable, the first table of a DataSet, or a list
        Public Sub FillCombo(combo As Gizmox.WebGUI.Forms.ComboBox, source As Object, displayMember As String, valueMember As String)
            If TypeOf source Is DataSet Then source = CType(source, DataSet).Tables(0)
            combo.DisplayMember = displayMember
            combo.ValueMember = valueMember
            combo.DataSource = source
        End Sub
    End Module

End Namespace
