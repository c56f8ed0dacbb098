' Stand-in for SubSonic.ActiveRecord(Of T): one row of T's table (the shared field T.Schema). The columns
' are the public properties T declares; a column X with a property XHasValue is stored as NULL when that
' is False.
Imports System.Reflection

Namespace SubSonic

    Public Interface IActiveRecord
        Sub Load(row As DataRow)
    End Interface

    Public MustInherit Class ActiveRecord(Of T As ActiveRecord(Of T))
        Implements IActiveRecord

        Friend Shared ReadOnly Tabela As TableSchema.Table = GetType(T).GetField("Schema").GetValue(Nothing)
        Private Shared ReadOnly Colunas As PropertyInfo() = GetType(T).GetProperties(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Where(Function(p) Not p.Name.EndsWith("HasValue")).ToArray()
        Private Shared Defaults As DataTable
        Private _chave As Object

        Public Property IsNew As Boolean = True

        ' As in SubSonic, a new record starts with the columns' default values in the database.
        Protected Sub New()
            If Defaults Is Nothing Then Defaults = Consulta("SELECT COLUMN_NAME, COLUMN_DEFAULT FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND COLUMN_DEFAULT IS NOT NULL AND COLUMN_DEFAULT <> 'NULL' AND TABLE_NAME", Tabela.Name)
            For Each r As DataRow In Defaults.Rows
                Dim p = Colunas.FirstOrDefault(Function(c) String.Equals(c.Name, r(0), StringComparison.OrdinalIgnoreCase))
                Dim d As String = r(1)
                If p Is Nothing Then Continue For
                If d.StartsWith("'") Then
                    p.SetValue(Me, Converte(d.Substring(1, d.Length - 2).Replace("''", "'"), p.PropertyType))
                ElseIf d.StartsWith("current_timestamp", StringComparison.OrdinalIgnoreCase) Then
                    p.SetValue(Me, Converte(Now, p.PropertyType))
                Else
                    p.SetValue(Me, Converte(d, p.PropertyType))
                End If
            Next
        End Sub

        ' A key or value with no row leaves a new record (IsNew True).
        Protected Sub New(keyID As Object)
            Me.New(Tabela.PrimaryKey, keyID)
        End Sub

        Protected Sub New(columnName As String, value As Object)
            Me.New()
            Dim t = Consulta("SELECT * FROM `" & Tabela.Name & "` WHERE " & DataService.Nome(columnName), value, " LIMIT 1")
            If t.Rows.Count > 0 Then Load(t.Rows(0))
        End Sub

        Private Shared Function Consulta(sql As String, valor As Object, Optional fim As String = "") As DataTable
            Return DataService.Tabela(Tabela.Provider, sql & " = @p0" & fim, New List(Of Object) From {valor})
        End Function

        Public Sub Load(row As DataRow) Implements IActiveRecord.Load
            For Each p In Colunas
                If Not row.Table.Columns.Contains(p.Name) Then Continue For
                p.SetValue(Me, Converte(row(p.Name), p.PropertyType))
                Dim h = GetType(T).GetProperty(p.Name & "HasValue")
                If h IsNot Nothing Then h.SetValue(Me, Not IsDBNull(row(p.Name)))
            Next
            If row.Table.Columns.Contains(Tabela.PrimaryKey) Then _chave = row(Tabela.PrimaryKey)
            IsNew = False
        End Sub

        Friend Shared Function Converte(v As Object, tipo As Type) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
            If TypeOf v Is TimeSpan AndAlso tipo Is GetType(String) Then Return CType(v, TimeSpan).ToString("hh\:mm")
            If tipo.IsInstanceOfType(v) Then Return v
            Return CTypeDynamic(v, tipo)
        End Function

        ' Inserts a new record (a key left at 0 is given by the database), else updates it by its key.
        Public Sub Save()
            Dim f As New Filtro
            For Each p In Colunas
                Dim v = p.GetValue(Me), h = GetType(T).GetProperty(p.Name & "HasValue")
                If h IsNot Nothing AndAlso Not h.GetValue(Me) Then v = DBNull.Value
                If IsNew AndAlso String.Equals(p.Name, Tabela.PrimaryKey, StringComparison.OrdinalIgnoreCase) AndAlso (v Is Nothing OrElse v.Equals(0)) Then Continue For
                f.Igual(p.Name, v)
            Next
            Dim sets = String.Join(", ", f.Condicoes)
            If IsNew Then
                Dim id As Long
                DataService.Executa(Tabela.Provider, "INSERT INTO `" & Tabela.Name & "` SET " & sets, f.Valores, id)
                Dim pk = Colunas.FirstOrDefault(Function(c) String.Equals(c.Name, Tabela.PrimaryKey, StringComparison.OrdinalIgnoreCase))
                _chave = If(pk Is Nothing, id, pk.GetValue(Me))
                If pk IsNot Nothing AndAlso _chave.Equals(0) Then _chave = id : pk.SetValue(Me, Converte(id, pk.PropertyType))
                IsNew = False
            Else
                f.Condicoes.Clear()
                f.Igual(Tabela.PrimaryKey, _chave)
                ' Every column is written back here, changed or not, whereas SubSonic's own Save
                ' updates only the columns marked dirty and sends nothing when none has changed.
                DataService.Executa(Tabela.Provider, "UPDATE `" & Tabela.Name & "` SET " & sets & f.Sql(), f.Valores)
            End If
        End Sub

        Public Shared Function Delete(keyID As Object) As Integer
            Return Delete(Tabela.PrimaryKey, keyID)
        End Function

        Public Shared Function Delete(columnName As String, value As Object) As Integer
            Dim f As New Filtro
            f.Igual(columnName, value)
            Return DataService.Executa(Tabela.Provider, "DELETE FROM `" & Tabela.Name & "`" & f.Sql(), f.Valores)
        End Function

    End Class

End Namespace
