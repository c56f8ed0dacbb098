' Stand-in for the Telerik Reporting engine (Telerik.Reporting): a report keeps its name, parameters and data source and renders them as a plain document
Imports System.Collections
Imports System.IO
Imports System.IO.Compression

Namespace Telerik.Reporting

    Public Class Report
        Public Property Name As String
        Public Property DataSource As Object
        Public ReadOnly Property ReportParameters As New ReportParameterCollection

        ' The document lists the report's name, its parameters and one row per item of its data source
        Friend Sub Junta(linhas As List(Of String()))
            linhas.Add({If(Name, Me.GetType().Name)})
            For Each p In ReportParameters : linhas.Add({p.Name, Celula(p.Value)}) : Next
            linhas.Add({""})
            If DataSource Is Nothing OrElse TypeOf DataSource Is DataTable OrElse TypeOf DataSource Is DataSet Then JuntaTabela(linhas, DataSource) : Return
            Dim itens = If(TypeOf DataSource Is IEnumerable, CType(DataSource, IEnumerable).Cast(Of Object).ToList, New List(Of Object) From {DataSource})
            If itens.Count > 0 AndAlso Not TypeOf itens(0) Is IConvertible Then linhas.Add((From p In Propriedades(itens(0)) Select p.Name).ToArray)
            For Each o In itens : linhas.Add(Campos(o).ToArray) : Next
        End Sub

        Private Shared Function Propriedades(o As Object) As IEnumerable(Of Reflection.PropertyInfo)
            Return o.GetType.GetProperties.Where(Function(p) p.CanRead AndAlso p.GetIndexParameters.Length = 0)
        End Function

        Private Shared Function Campos(o As Object) As IEnumerable(Of String)
            If o Is Nothing OrElse TypeOf o Is IConvertible Then Return {Texto(o)}
            Return From p In Propriedades(o) Select Celula(p.GetValue(o))
        End Function

        ' A list inside an item (e.g. the signatures of a row) is written as its items joined by ";"
        Private Shared Function Celula(v As Object) As String
            If TypeOf v Is IEnumerable AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is Byte() Then
                Return String.Join("; ", From o In CType(v, IEnumerable).Cast(Of Object) Select String.Join(" ", Campos(o)))
            End If
            Return Texto(v)
        End Function
    End Class

    Public Class ReportParameterCollection
        Inherits List(Of ReportParameter)

        Public Overloads Sub Add(name As String, type As ReportParameterType, value As Object)
            Add(New ReportParameter With {.Name = name, .Type = type, .Value = value})
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As ReportParameter
            Get
                Return Find(Function(p) p.Name = name)
            End Get
        End Property
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public Property Type As ReportParameterType
        Public Property Value As Object
    End Class

    Public Enum ReportParameterType
        [String]
        [Boolean]
        [DateTime]
        [Integer]
    End Enum

    Public Class InstanceReportSource
        Public Property ReportDocument As Report
    End Class

End Namespace

Namespace Telerik.Reporting.Processing

    Public Class ReportProcessor
        ' Formats: "PDF", "DOCX" (Word 2007), "XLS" (Excel)
        Public Function RenderReport(format As String, reportSource As InstanceReportSource, deviceInfo As Hashtable) As RenderingResult
            Dim linhas As New List(Of String())
            reportSource.ReportDocument.Junta(linhas)
            Select Case format.ToUpperInvariant
                Case "DOCX" : Return New RenderingResult(Docx(linhas))
                Case "XLS" : Return New RenderingResult(Xls(linhas))
                Case Else : Return New RenderingResult(Pdf(linhas))
            End Select
        End Function

        ' A minimal Word 2007 document: one paragraph per line
        Private Shared Function Docx(linhas As List(Of String())) As Byte()
            Using m As New MemoryStream
                Using z As New ZipArchive(m, ZipArchiveMode.Create)
                    Dim parte = Sub(nome As String, xml As String)
                                    Using w As New StreamWriter(z.CreateEntry(nome).Open)
                                        w.Write("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>" & xml)
                                    End Using
                                End Sub
                    parte("[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/word/document.xml"" ContentType=""application/vnd.openxmlformats-officedocument.wordprocessingml.document.main+xml""/></Types>")
                    parte("_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""word/document.xml""/></Relationships>")
                    parte("word/document.xml", "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>" &
                          String.Concat(From l In linhas Select "<w:p><w:r><w:t xml:space=""preserve"">" & Xml(String.Join(" | ", l)) & "</w:t></w:r></w:p>") & "</w:body></w:document>")
                End Using
                Return m.ToArray
            End Using
        End Function
    End Class

    Public Class RenderingResult
        ''' <summary>
        ''' Only the bytes are kept here; Telerik's result also carries the MIME type, file
        ''' extension and any rendering errors.
        ''' </summary>
        Public ReadOnly Property DocumentBytes As Byte()

        Friend Sub New(bytes As Byte())
            DocumentBytes = bytes
        End Sub
    End Class

End Namespace
