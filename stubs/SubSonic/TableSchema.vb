' Stand-in for SubSonic.TableSchema: a table (provider, name, primary key) and its columns.
Namespace SubSonic

    Public Class TableSchema

        Public Class Table
            Public ReadOnly Provider As String, Name As String, PrimaryKey As String

            Public Sub New(provider As String, name As String, primaryKey As String)
                Me.Provider = provider
                Me.Name = name
                Me.PrimaryKey = primaryKey
            End Sub

            ''' <summary>
            ''' Any name makes a new column here; SubSonic gives null for an unknown one.
            ''' </summary>
            Public Function GetColumn(columnName As String) As TableColumn
                Return New TableColumn(Me, columnName)
            End Function
        End Class

        Public Class TableColumn
            Public ReadOnly Table As Table, ColumnName As String, QualifiedName As String

            Public Sub New(table As Table, columnName As String)
                Me.Table = table
                Me.ColumnName = columnName
                QualifiedName = "`" & table.Name & "`.`" & columnName & "`"
            End Sub
        End Class

    End Class

End Namespace
