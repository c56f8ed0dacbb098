' Stand-in part shared by the two report-engine stand-ins (Crystal Reports, Telerik Reporting): writes the plain exported document
Imports System.Data
Imports System.Text

' A document is a list of lines; a line of several cells is a table row.
Friend Module DocumentoSimples

    Friend Sub JuntaTabela(linhas As List(Of String()), origem As Object)
        Dim t = TryCast(origem, DataTable)
        If t Is Nothing Then
            If TypeOf origem Is DataSet Then
                For Each tt As DataTable In CType(origem, DataSet).Tables : JuntaTabela(linhas, tt) : Next
            ElseIf origem IsNot Nothing Then
                linhas.Add({Texto(origem)})
            End If
            Return
        End If
        linhas.Add((From c As DataColumn In t.Columns Select c.ColumnName).ToArray)
        For Each r As DataRow In t.Rows
            If r.RowState <> DataRowState.Deleted Then linhas.Add((From v In r.ItemArray Select Texto(v)).ToArray)
        Next
    End Sub

    Friend Function Texto(v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        If TypeOf v Is Byte() OrElse TypeOf v Is Drawing.Image Then Return "[imagem]"
        Return Convert.ToString(v)
    End Function

    ' PDF 1.4, Courier 9 pt on A4: 95 characters a line, 68 lines a page
    Friend Function Pdf(linhas As List(Of String())) As Byte()
        ' The export holds only the data as wrapped Courier text lines, whereas Crystal Reports
        ' and Telerik Reporting render the designed report layout with its formatting and
        ' pictures.
        Dim texto As New List(Of String)
        For Each l In linhas
            Dim s = New String(String.Join(" | ", l).Select(Function(c) If(c > ChrW(255), "?"c, If(c < " "c, " "c, c))).ToArray)
            Do
                texto.Add(Left(s, 95)) : s = Mid(s, 96)
            Loop While s <> ""
        Next
        Dim paginas = Math.Max(1, (texto.Count + 67) \ 68)
        Dim doc As New StringBuilder("%PDF-1.4" & vbLf)
        Dim posicoes As New List(Of Integer)
        Dim objecto = Sub(corpo As String)
                          posicoes.Add(doc.Length)
                          doc.Append(posicoes.Count & " 0 obj" & vbLf & corpo & vbLf & "endobj" & vbLf)
                      End Sub
        objecto("<< /Type /Catalog /Pages 2 0 R >>")
        objecto("<< /Type /Pages /Kids [" & String.Join(" ", Enumerable.Range(0, paginas).Select(Function(p) (4 + 2 * p) & " 0 R")) & "] /Count " & paginas & " >>")
        objecto("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
        For p = 0 To paginas - 1
            Dim conteudo As New StringBuilder("BT /F1 9 Tf 11 TL 36 806 Td" & vbLf)
            For Each s In texto.Skip(p * 68).Take(68)
                conteudo.Append("(" & s.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
            Next
            conteudo.Append("ET")
            objecto("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * p) & " 0 R >>")
            objecto("<< /Length " & conteudo.Length & " >>" & vbLf & "stream" & vbLf & conteudo.ToString & vbLf & "endstream")
        Next
        Dim xref = doc.Length
        doc.Append("xref" & vbLf & "0 " & (posicoes.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each p In posicoes : doc.Append(p.ToString("D10") & " 00000 n " & vbLf) : Next
        doc.Append("trailer" & vbLf & "<< /Size " & (posicoes.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return Encoding.GetEncoding(28591).GetBytes(doc.ToString)
    End Function

    ' Rich Text, which Word opens
    Friend Function Rtf(linhas As List(Of String())) As Byte()
        Dim doc As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Courier New;}}\f0\fs18" & vbCrLf)
        For Each l In linhas
            For Each c In String.Join(" | ", l)
                If c = "\"c OrElse c = "{"c OrElse c = "}"c Then
                    doc.Append("\" & c)
                ElseIf c < " "c Then
                    doc.Append(" ")
                ElseIf c > "~"c Then
                    doc.Append("\u" & BitConverter.ToInt16(BitConverter.GetBytes(c), 0) & "?")
                Else
                    doc.Append(c)
                End If
            Next
            doc.Append("\par" & vbCrLf)
        Next
        Return Encoding.ASCII.GetBytes(doc.Append("}").ToString)
    End Function

    ' An Excel 2003 XML workbook (SpreadsheetML), one cell per value
    Friend Function Xls(linhas As List(Of String())) As Byte()
        Dim x As New StringBuilder("<?xml version=""1.0"" encoding=""utf-8""?><?mso-application progid=""Excel.Sheet""?>" & vbLf &
            "<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""><Worksheet ss:Name=""Folha1""><Table>" & vbLf)
        For Each l In linhas
            x.Append("<Row>" & String.Concat(From c In l Select "<Cell><Data ss:Type=""String"">" & Xml(c) & "</Data></Cell>") & "</Row>" & vbLf)
        Next
        Return New UTF8Encoding(False).GetBytes(x.Append("</Table></Worksheet></Workbook>").ToString)
    End Function

    Friend Function Xml(s As String) As String
        Return Security.SecurityElement.Escape(New String(s.Select(Function(c) If(c < " "c AndAlso c <> vbLf, " "c, c)).ToArray))
    End Function

End Module
