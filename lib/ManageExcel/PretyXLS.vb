Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace ManageExcel

    ' Folha de cálculo .xls (BIFF8) de uma folha, escrita com NPOI
    Public Class PretyXLS

        ''' <summary>
        ''' One cell of a row: Colunas is its width in columns (at least 1), Cor is an NPOI font
        ''' colour index, and Borda above 0 gives thin borders on all sides.
        ''' </summary>
        Public Class Cell
            Public Texto As String, Colunas As Integer, Cor As Short, Borda As Integer
            Public Sub New(texto As String, colunas As Integer, cor As Integer, Optional borda As Integer = 0)
                ' cor is narrowed to Short, so a value outside the Short range throws
                ' OverflowException.
                Me.Texto = texto : Me.Colunas = Math.Max(colunas, 1) : Me.Cor = cor : Me.Borda = borda
            End Sub
        End Class

        Private ReadOnly livro As New HSSFWorkbook
        ''' <summary>
        ''' The current sheet; CreatSingleShet must run before AddRow.
        ''' </summary>
        Private folha As ISheet
        ''' <summary>
        ''' Styles are shared per colour and border pair, since an .xls workbook allows only a
        ''' limited number of cell styles.
        ''' </summary>
        Private ReadOnly estilos As New Dictionary(Of String, ICellStyle)

        Public Function CreatSingleShet(nome As String) As ISheet
            folha = livro.CreateSheet(nome)
            Return folha
        End Function

        Public Sub AddRow(cells As Cell(), altura As Integer)
            ' Rows are appended after the existing physical rows; for example, after three rows
            ' the next one has index 3.
            Dim linha = folha.CreateRow(folha.PhysicalNumberOfRows)
            linha.HeightInPoints = altura
            Dim col = 0
            For Each c In cells
                Dim celula = linha.CreateCell(col)
                celula.SetCellValue(c.Texto)
                celula.CellStyle = Estilo(c)
                ' A cell n columns wide merges its own column with the next n-1, and the following
                ' cell starts after them. For example, widths 2 and 1 give a merge over A:B and a
                ' cell at C.
                If c.Colunas > 1 Then folha.AddMergedRegion(New CellRangeAddress(linha.RowNum, linha.RowNum, col, col + c.Colunas - 1))
                col += c.Colunas
            Next
        End Sub

        Private Function Estilo(c As Cell) As ICellStyle
            Dim chave = c.Cor & "|" & c.Borda
            If Not estilos.ContainsKey(chave) Then
                Dim s = livro.CreateCellStyle()
                Dim f = livro.CreateFont()
                f.Color = c.Cor
                s.SetFont(f)
                If c.Borda > 0 Then
                    s.BorderTop = BorderStyle.Thin : s.BorderBottom = BorderStyle.Thin
                    s.BorderLeft = BorderStyle.Thin : s.BorderRight = BorderStyle.Thin
                End If
                estilos(chave) = s
            End If
            Return estilos(chave)
        End Function

        ''' <summary>
        ''' May be called at any time; each call writes the whole workbook again.
        ''' </summary>
        Public Function AsByteArray() As Byte()
            Using ms As New IO.MemoryStream
                livro.Write(ms)
                Return ms.ToArray()
            End Using
        End Function

    End Class

End Namespace
