' Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine): a report keeps its formulas, tables and subreports and exports them as a plain document
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits ComponentModel.Component

        Private ReadOnly _nome As String
        Public ReadOnly Property Subreports As New Subreports
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property ReportDefinition As New ReportDefinition

        Public Sub New()
        End Sub

        Friend Sub New(nome As String)
            _nome = nome
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return If(_nome, Me.GetType().Name)
            End Get
        End Property

        ' The .rpt layouts are not had: the document lists the report's name, its formula values and the rows of each table and subreport
        Public Function ExportToStream(formatType As ExportFormatType) As Stream
            Dim linhas As New List(Of String())
            Junta(linhas)
            Select Case formatType
                Case ExportFormatType.WordForWindows : Return New MemoryStream(Rtf(linhas))
                Case ExportFormatType.Excel : Return New MemoryStream(Xls(linhas))
                Case Else : Return New MemoryStream(Pdf(linhas))
            End Select
        End Function

        Private Sub Junta(linhas As List(Of String()))
            linhas.Add({Name})
            For Each f In DataDefinition.FormulaFields.Itens : linhas.Add({f.Name, f.Valor}) : Next
            For Each t In Database.Tables.Itens
                linhas.Add({""}) : JuntaTabela(linhas, t.Origem)
            Next
            For Each s In Subreports.Itens
                linhas.Add({""}) : s.Junta(linhas)
            Next
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    ' Without the layouts, subreports and tables come into being as the program names them
    Public Class Subreports
        Friend ReadOnly Itens As New List(Of ReportDocument)

        Default Public ReadOnly Property Item(index As Integer) As ReportDocument
            Get
                Do While Itens.Count <= index : Itens.Add(New ReportDocument("Sub-relatório " & Itens.Count)) : Loop
                Return Itens(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(subreportName As String) As ReportDocument
            Get
                Dim s = Itens.Find(Function(x) x.Name = subreportName)
                If s Is Nothing Then s = New ReportDocument(subreportName) : Itens.Add(s)
                Return s
            End Get
        End Property
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class Tables
        Friend ReadOnly Itens As New List(Of Table)

        Default Public ReadOnly Property Item(index As Integer) As Table
            Get
                Do While Itens.Count <= index : Itens.Add(New Table) : Loop
                Return Itens(index)
            End Get
        End Property
    End Class

    Public Class Table
        Friend Origem As Object

        Public Sub SetDataSource(val As Object)
            Origem = val
        End Sub
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
    End Class

    Public Class FormulaFieldDefinitions
        Friend ReadOnly Itens As New List(Of FormulaFieldDefinition)

        Default Public ReadOnly Property Item(fieldName As String) As FormulaFieldDefinition
            Get
                Dim f = Itens.Find(Function(x) x.Name = fieldName)
                If f Is Nothing Then f = New FormulaFieldDefinition(fieldName) : Itens.Add(f)
                Return f
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinition
        Public ReadOnly Property Name As String
        Public Property Text As String

        Friend Sub New(nome As String)
            Name = nome
        End Sub

        ' The value the formula text stands for: quoted literals and chr(n) joined by +; anything else as written
        Friend ReadOnly Property Valor As String
            Get
                Dim t = If(Text, ""), r As New StringBuilder, fim = 0
                ' Crystal evaluates the whole formula language, but here the text counts only if
                ' every piece from the start is a quoted literal (with doubled quotes inside) or
                ' chr(n), each followed by + or the end. So "'Total: ' + chr(65)" gives "Total:
                ' A". In "'x' + {t.campo}" the match stops after "'x' +", so fim is 5, short of
                ' the length of 15, and the text comes back as written.
                For Each m As Match In Regex.Matches(t, "\G\s*(?:'((?:[^']|'')*)'|""((?:[^""]|"""")*)""|chr\((\d+)\))\s*(?:\+|$)", RegexOptions.IgnoreCase)
                    r.Append(If(m.Groups(3).Success, ChrW(CInt(m.Groups(3).Value)), m.Groups(1).Value.Replace("''", "'") & m.Groups(2).Value.Replace("""""", """")))
                    fim = m.Index + m.Length
                Next
                Return If(fim > 0 AndAlso fim = t.Length, r.ToString, t)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    Public Class Sections
        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                ' Any index gives a new, empty Section. In Crystal, an index gives that section of
                ' the layout, with its ReportObjects and SectionFormat.
                Return New Section
            End Get
        End Property
    End Class

    Public Class Section
    End Class

End Namespace
