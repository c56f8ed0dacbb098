' Shared helpers for a Gizmox WebGUI application. They parse, validate and format dates, times,
' numbers and Portuguese tax numbers, check postal codes and read the database version through the
' data layer, and build URLs and physical paths from the current request. They also fill or clear
' controls and read OS and memory figures through WMI. Most members are independent Shared
' functions; the date helpers share the masked empty forms "  -  -" and "  :", and
' VerificaCampoNuloVemDaBaseDados relies on CDateMinha to recognise the 01-01-1900 database
' default. The TextBoxValidation factories all funnel into GenericValidator.
Imports System.Data.SqlClient
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

''' <summary>
''' Holds no state of its own; every member except DaVersaoBaseDados is Shared, so that one needs an
''' instance.
''' </summary>
Public Class Utils


    ''' <summary>
    ''' Left-pads the trimmed minor version to three digits, e.g. " 7" gives "007"; strings already
    ''' three or more characters long come back unchanged.
    ''' </summary>
    Public Shared Function DaMinorVersion(MinorV As String) As String
        Return Trim(MinorV).PadLeft(3, "0")
    End Function

    ''' <summary>
    ''' Returns the MD5 of the UTF-8 bytes of txt as 32 lowercase hex characters, two per byte
    ''' through the "x2" format.
    ''' </summary>
    Public Shared Function ToMD5(txt As String) As String
        Dim strReturn = ""
        Using md5Hash As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            Dim bs As Byte() = md5Hash.ComputeHash(System.Text.Encoding.UTF8.GetBytes(txt))
            Dim s As New System.Text.StringBuilder()
            For Each b As Byte In bs
                s.Append(b.ToString("x2"))
            Next
            strReturn = s.ToString()
        End Using
        Return strReturn


    End Function

    ''' <summary>
    ''' Localiza a última versão de base de dados instalada.
    ''' </summary>
    ''' <returns></returns>
    Public Function DaVersaoBaseDados(ByVal pkEscola As Integer) As String
        Dim US = New InovarServices.GLOBAL_.UtilService
        ' Checks that D_Versao exists before querying it, so a database that predates the table
        ' reports "0.0" instead of failing on the next query.
        If US.GetDataSet(InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = 'D_Versao')").Tables(0).Rows.Count = 0 Then  ' Para permitir actualizar da v3150 para a v49010
            Return "0.0"
        End If


        ' Orders versions numerically by stripping the dots and casting to INT, so "4.9010" sorts
        ' as 49010 and outranks "3.150" (3150); a NULL version counts as 0. Only the first row is
        ' used.
        Dim TDVS = US.GetDataSet(InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, "SELECT Versao FROM D_Versao WHERE FK_Escola = " & pkEscola & " GROUP BY Versao ORDER BY MAX(CAST(REPLACE(CASE WHEN (Versao IS NULL) THEN '0' ELSE Versao END, '.', '') AS INT)) DESC").Tables(0)

        ' The table exists but holds no rows for this school; note this returns "0", while a
        ' missing table returns "0.0".
        If TDVS.Rows.Count = 0 Then
            Return "0"
        End If

        Return TDVS.Rows(0)("Versao").ToString
    End Function


    ''' <summary>
    ''' Looks up a postal code and returns the first matching row as five strings: Id, Codigo, CP3,
    ''' Localidade and IDCodigoPostal_Winga. A NULL column becomes "" (or "0" for the last). The
    ''' list is empty when CP4 is blank or nothing matches, so callers can test Count.
    ''' </summary>
    Public Shared Function ValidaCodigoPostal(CP4 As String, CP3 As String, Localidade As String, NomeProvider As String) As List(Of String)
        Dim codigo As String = ""
        Dim cp3_db As String = ""
        Dim localidade_db As String = ""
        Dim ds As DataSet
        Dim PK_CodigoPostal As Integer = 0

        Dim lstRet = New List(Of String)


        Dim q As New SubSonic.Query(DALMISI.Tables.T_Codigos_Postai, NomeProvider)
        ' CP4 is required; CP3 and Localidade only narrow the search further when they are not
        ' blank after trimming.
        If Trim(CP4) <> "" Then
            q.WHERE(DALMISI.T_Codigos_Postai.Columns.Codigo, Trim(CP4))
            If Trim(CP3) <> "" Then
                q.WHERE(DALMISI.T_Codigos_Postai.Columns.CP3, Trim(CP3))
                If Trim(Localidade) <> "" Then
                    q.WHERE(DALMISI.T_Codigos_Postai.Columns.CP3, Trim(CP3)).AND(DALMISI.T_Codigos_Postai.Columns.Localidade, Trim(Localidade))
                End If
            Else
                If Trim(Localidade) <> "" Then
                    q.WHERE(DALMISI.T_Codigos_Postai.Columns.Localidade, Trim(Localidade))
                End If
            End If
        Else
            Return lstRet
        End If

        ds = q.ExecuteDataSet

        If ds.Tables(0).Rows.Count > 0 Then
            Dim row As DataRow = ds.Tables(0).Rows(0)

            If row(DALMISI.T_Codigos_Postai.Columns.CP3) IsNot DBNull.Value Then
                cp3_db = row(DALMISI.T_Codigos_Postai.Columns.CP3)
            End If
            If row(DALMISI.T_Codigos_Postai.Columns.Codigo) IsNot DBNull.Value Then
                codigo = row(DALMISI.T_Codigos_Postai.Columns.Codigo)
            End If
            If row(DALMISI.T_Codigos_Postai.Columns.Localidade) IsNot DBNull.Value Then
                localidade_db = row(DALMISI.T_Codigos_Postai.Columns.Localidade)
            End If
            If row(DALMISI.T_Codigos_Postai.Columns.IDCodigoPostal_Winga) IsNot DBNull.Value Then
                PK_CodigoPostal = row(DALMISI.T_Codigos_Postai.Columns.IDCodigoPostal_Winga)
            End If
            ' Integer values are added to a List(Of String), so they arrive as their string form;
            ' the order of these five Adds is the contract callers index by.
            lstRet.Add(row(DALMISI.T_Codigos_Postai.Columns.Id))
            lstRet.Add(codigo)
            lstRet.Add(cp3_db)
            lstRet.Add(localidade_db)
            lstRet.Add(PK_CodigoPostal)
        End If
        Return lstRet

    End Function

    ''' <summary>
    ''' Returns the date as zero-padded dd-mm-yyyy, or the placeholder when the text is not a date
    ''' or its year is before 1901, so the 01-01-1900 default shows as "__-__-____".
    ''' </summary>
    Public Shared Function CDateToStr(ByVal value As String, Optional ByVal ifnotdate As String = "__-__-____") As String
        If Not IsDate(value) Then
            Return ifnotdate
        Else
            If CDate(value).Year < 1901 Then
                Return ifnotdate
            Else
                Return CDate(value).To_ddmmyyyy_ZeroPadded
            End If
        End If
    End Function

    ''' <summary>
    ''' Counts the names declared on the enum type of the value passed in; the value itself does not
    ''' matter.
    ''' </summary>
    Friend Shared Function EnumItemCount(e As [Enum]) As Integer
        Return [Enum].GetNames(e.[GetType]()).Length
    End Function

    ''' <summary>
    ''' Returns 0 when the value does not parse as an Integer, e.g. "12,5" or "abc", so a failed
    ''' parse cannot be told apart from a real 0.
    ''' </summary>
    Friend Shared Function CInteger(Valor As Object) As Integer
        Dim i As Integer

        If Not Integer.TryParse(Valor, i) Then
            Return 0
        End If

        Return i
    End Function

    ''' <summary>
    ''' Valida numeros de telefone/telemovel de 6 ou de 9 sendo que o 9 pode começar por +
    ''' </summary>
    ''' <param name="num"></param>
    ''' <returns></returns>
    Public Shared Function IsCellPhoneNumber(ByVal num As String) As Boolean

        ' Removes every "+" and space and only checks that what remains is numeric, e.g. "+12 345"
        ' becomes "12345" and passes; the digit count is not checked here.
        Return IsNumeric(Trim(Replace(num.Replace("+", ""), " ", "")))

    End Function


    ''' <summary>
    ''' Each key is an error message and its value says whether that error applies. The True keys
    ''' are joined one per line and sent to MyMsg.W with the title, and the result is True. With no
    ''' True entries nothing is shown and False comes back, so callers can write If BadDataOn(...)
    ''' Then Exit Sub.
    ''' </summary>
    Public Shared Function BadDataOn(values As Dictionary(Of String, Boolean), Optional titulo As String = "Validação de Campos") As Boolean

        Dim msg As String = ""

        For Each kvp As KeyValuePair(Of String, Boolean) In values
            If kvp.Value = False Then
                Continue For
            Else
                msg &= kvp.Key & vbNewLine
            End If
        Next

        If msg = "" Then Return False

        MyMsg.W(msg, titulo)

        Return True
    End Function

    ''' <summary>
    ''' Joins Major with Minor padded to three digits, e.g. (4, 9, True) gives "4.009" and (4, 9,
    ''' False) gives "4009". A Minor of four or more characters matches no Case and leaves the minor
    ''' part empty.
    ''' </summary>
    Public Shared Function ConstroiVersaoDoPrograma(Major As Integer, Minor As Integer, ComPonto As Boolean) As String
        Dim Versao = Major
        Dim Menor As String = ""
        Select Case Len(CStr(Minor))
            Case 1
                Menor = "00" & CStr(Minor)
            Case 2
                Menor = "0" & CStr(Minor)
            Case 3
                Menor = CStr(Minor)
        End Select
        Return CStr(Versao) & If(ComPonto, ".", "") & Menor
    End Function

    ''' <summary>
    ''' Resolves the grid row for a cell event; sender must be the DataGridView that raised it, or
    ''' DirectCast throws.
    ''' </summary>
    Friend Shared Function GetDGViewRow(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) As Gizmox.WebGUI.Forms.DataGridViewRow
        Dim DG As Gizmox.WebGUI.Forms.DataGridView
        Dim DR As Gizmox.WebGUI.Forms.DataGridViewRow

        DG = DirectCast(sender, Gizmox.WebGUI.Forms.DataGridView)
        DR = DG.Rows(e.RowIndex)
        Return DR
    End Function


    ''' <summary>
    ''' Same lookup as above, for the cell-validating event.
    ''' </summary>
    Friend Shared Function GetDGViewRow(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellValidatingEventArgs) As Gizmox.WebGUI.Forms.DataGridViewRow
        Dim DG As Gizmox.WebGUI.Forms.DataGridView
        Dim DR As Gizmox.WebGUI.Forms.DataGridViewRow

        DG = DirectCast(sender, Gizmox.WebGUI.Forms.DataGridView)
        DR = DG.Rows(e.RowIndex)
        Return DR
    End Function

    ''' <summary>
    ''' Validates a dd-mm-yyyy masked box. The mask's empty forms count as valid, so blank dates are
    ''' allowed. The result starts False and only becomes True after every check passes; each
    ''' failure can show a message and focus the box when MostraMensagem is set.
    ''' </summary>
    Friend Shared Function ValidaDatasCaixas(NomeData As String, Caixa As Gizmox.WebGUI.Forms.MaskedTextBox, MostraMensagem As Boolean) As Boolean

        'Verifica se a data é válida

        Dim Ano As String
        Dim Mes As String
        Dim Dia As String

        ValidaDatasCaixas = False
        ' Covers the box fully empty and the mask's empty text with and without trailing year
        ' spaces.
        If Caixa.Text = "" Or Caixa.Text = "  -  -" Or Caixa.Text = "  -  -    " Then ValidaDatasCaixas = True : Exit Function

        If Len(Trim(Caixa.Text)) < 10 Then
            If MostraMensagem Then
                Gizmox.WebGUI.Forms.MessageBox.Show("A data inserida para '" & NomeData & "' é inválida !" & vbCrLf & _
                "Formato da data : dd-mm-aaaa .", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Caixa.Visible = True Then Caixa.Focus()
            End If
            Exit Function
        End If

        ' Fixed positions for the mask: day is characters 1-2, month 4-5, year 7-10.
        Dia = Mid(Caixa.Text, 1, 2)
        Mes = Trim(Mid(Caixa.Text, 4, 2))
        Ano = Mid(Caixa.Text, 7, 4)

        ' Years below 1800 or non-numeric years are rejected before the month is looked at.
        If IsNumeric(Ano) Then
            If CInt(Ano) < 1800 Then
                If MostraMensagem Then
                    Gizmox.WebGUI.Forms.MessageBox.Show("O Ano inserido para '" & NomeData & "' é inválido", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If Caixa.Visible = True Then Caixa.Focus()
                End If
                Exit Function
            End If
        Else
            If MostraMensagem Then
                Gizmox.WebGUI.Forms.MessageBox.Show("O Ano inserida para '" & NomeData & "' é inválido", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Caixa.Visible = True Then Caixa.Focus()
            End If
            Exit Function
        End If

        If IsNumeric(Mes) Then
            ' A single-digit month (from a blank in the mask) or one above 12 is rejected.
            If Len(Mes) < 2 Or CInt(Mes) > 12 Then
                If MostraMensagem Then
                    Gizmox.WebGUI.Forms.MessageBox.Show("A data inserida para '" & NomeData & "' é inválida !" & vbCrLf & _
                    "Formato da data : dd-mm-aaaa .", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If Caixa.Visible = True Then Caixa.Focus()
                End If
                Exit Function
            End If
        Else
            If MostraMensagem Then
                Gizmox.WebGUI.Forms.MessageBox.Show("A data inserida para '" & NomeData & "' é inválida !" & vbCrLf & _
                "Formato da data : dd-mm-aaaa .", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Caixa.Visible = True Then Caixa.Focus()
            End If
            Exit Function
        End If

        ' IsDate on the rebuilt string catches days beyond the month, e.g. "31-02-2020" passes the
        ' month check but fails here.
        If Not IsDate(Dia & "-" & Mes & "-" & Ano) Then
            If MostraMensagem Then
                Gizmox.WebGUI.Forms.MessageBox.Show("A data inserida para '" & NomeData & "' é inválida !" & vbCrLf & _
                "Formato da data : dd-mm-aaaa .", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Caixa.Visible = True Then Caixa.Focus()
            End If
            Exit Function
        End If

        ValidaDatasCaixas = True

    End Function

    ''' <summary>
    ''' Validates an hh:mm masked box the same way as the date version. Here the box is focused on
    ''' failure even when no message is shown.
    ''' </summary>
    Friend Shared Function ValidaHorasCaixas(NomeHora As String, Caixa As Gizmox.WebGUI.Forms.MaskedTextBox, MostraMensagem As Boolean) As Boolean

        'Verifica se a hora é válida

        Dim Horas As String
        Dim Min As String

        ValidaHorasCaixas = False
        ' Empty text or the mask's empty form "  :" counts as valid.
        If Caixa.Text = "" Or Caixa.Text = "  :" Then ValidaHorasCaixas = True : Exit Function

        If Len(Trim(Caixa.Text)) < 5 Then
            If MostraMensagem Then
                Gizmox.WebGUI.Forms.MessageBox.Show("A Hora inserida para '" & NomeHora & "' é inválida !" & vbCrLf & "Formato da hora : hh:mm .", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            If Caixa.Visible = True Then Caixa.Focus()
            Exit Function
        End If

        Horas = Mid(Caixa.Text, 1, 2)
        Min = Trim(Mid(Caixa.Text, 4, 2))

        If IsNumeric(Horas) Then
            ' Hours up to 24 are accepted, so "24:00" passes; a one-character hour fails on
            ' length.
            If Len(Horas) < 2 Or CInt(Horas) > 24 Then
                If MostraMensagem Then
                    Gizmox.WebGUI.Forms.MessageBox.Show("A Hora inserida para '" & NomeHora & "' é inválida !" & vbCrLf & "Formato da hora : hh:mm .", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                If Caixa.Visible = True Then Caixa.Focus()
                Exit Function
            End If
        Else
            If MostraMensagem Then
                Gizmox.WebGUI.Forms.MessageBox.Show("A Hora inserida para '" & NomeHora & "' é inválida !" & vbCrLf & "Formato da hora : hh:mm .", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            If Caixa.Visible = True Then Caixa.Focus()
            Exit Function
        End If

        If IsNumeric(Min) Then
            ' Minutes must be two characters from 00 to 59.
            If Len(Min) < 2 Or CInt(Min) > 59 Then
                If MostraMensagem Then
                    Gizmox.WebGUI.Forms.MessageBox.Show("A Hora inserida para '" & NomeHora & "' é inválida !" & vbCrLf & "Formato da hora : hh:mm .", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                If Caixa.Visible = True Then Caixa.Focus()
                Exit Function
            End If
        Else
            If MostraMensagem Then
                Gizmox.WebGUI.Forms.MessageBox.Show("A Hora inserida para '" & NomeHora & "' é inválida !" & vbCrLf & "Formato da hora : hh:mm .", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            If Caixa.Visible = True Then Caixa.Focus()
            Exit Function
        End If

        ValidaHorasCaixas = True

    End Function


    ''' <summary>
    ''' Turns empty text into the date mask's empty form, which ValidaDatasCaixas and
    ''' VerificaCamposDateTimeDataGrid treat as blank.
    ''' </summary>
    Friend Shared Function VerificaCamposDatasTexto(Valor As String) As String
        If Valor.ToString = "" Then
            VerificaCamposDatasTexto = "  -  -"
        Else
            VerificaCamposDatasTexto = Valor
        End If
    End Function

    ''' <summary>
    ''' Returns empty text as "0" when ColocarZero is set, otherwise as "", and any other text
    ''' unchanged.
    ''' </summary>
    Friend Shared Function VerificaCamposTextoNormal(Valor As String, Optional ColocarZero As Boolean = False) As String
        If Valor.ToString = "" Then
            If ColocarZero Then
                VerificaCamposTextoNormal = "0"
            Else
                VerificaCamposTextoNormal = ""
            End If
        Else
            VerificaCamposTextoNormal = Valor
        End If
    End Function

    ''' <summary>
    ''' True when the text parses as a Double under the current culture's number format.
    ''' </summary>
    Friend Shared Function VerificaCamposDecimaisDataGrid(Valor As String) As Boolean
        Dim Dec As Double

        If Double.TryParse(Valor, Dec) Then
            VerificaCamposDecimaisDataGrid = True
        Else
            VerificaCamposDecimaisDataGrid = False
        End If
    End Function

    ''' <summary>
    ''' True only for text that parses as an Integer; decimals and values beyond Integer range fail.
    ''' </summary>
    Friend Shared Function VerificaCamposInteirosDataGrid(Valor As String) As Boolean
        Dim Inteiro As Integer

        If Integer.TryParse(Valor, Inteiro) Then
            VerificaCamposInteirosDataGrid = True
        Else
            VerificaCamposInteirosDataGrid = False
        End If
    End Function

    ''' <summary>
    ''' Grid date check. Blank text, the empty mask, or text made only of dashes and spaces is
    ''' valid. Text shorter than 10 characters is invalid. Otherwise validity rests on
    ''' DateTime.Parse under the current culture, whose result is discarded.
    ''' </summary>
    Friend Shared Function VerificaCamposDateTimeDataGrid(Valor As String) As Boolean

        If Valor = "  -  -" Or Trim(Valor) = "" Or Trim(Replace(Valor, "-", "")) = "" Then
            VerificaCamposDateTimeDataGrid = True
            Exit Function
        End If

        If Len(Valor) < 10 Then
            VerificaCamposDateTimeDataGrid = False
            Exit Function
        End If

        ' Only FormatException is caught; other exceptions from Parse propagate to the caller.
        Try
            DateTime.Parse(Valor).To_ddmmyyyy_ZeroPadded()
            VerificaCamposDateTimeDataGrid = True
        Catch ex As FormatException
            VerificaCamposDateTimeDataGrid = False
        End Try
    End Function

    ''' <summary>
    ''' Grid time check with the same shape: blank or "  :" is valid, under 5 characters is invalid,
    ''' and anything else must parse as a DateTime.
    ''' </summary>
    Friend Shared Function VerificaCamposHorasDataGrid(Valor As String) As Boolean

        If Valor = "  :" Or Trim(Valor) = "" Then
            VerificaCamposHorasDataGrid = True
            Exit Function
        End If

        If Len(Valor) < 5 Then
            VerificaCamposHorasDataGrid = False
            Exit Function
        End If

        Try
            DateTime.Parse(Valor).ToShortTimeString()
            VerificaCamposHorasDataGrid = True
        Catch ex As FormatException
            VerificaCamposHorasDataGrid = False
        End Try
    End Function

    ''' <summary>
    ''' Verifica o valor nulo da base de dados para o campo de tabela que é passado como valor, e transforma em "" caso necessário. Preparada também para Datas ( Se a base de dados fôr o dia 01-01-1900 é tratama com nada caso o valor por defeito enviado também seja nada )
    ''' </summary>
    ''' <param name="Data">Informa se o parametro Valor é uma data para não perder a formatação da data da base de dados quando tem a data 01-01-1900 </param>
    ''' <param name="Valor">Valor do Campo á data da Base de Dados</param>
    ''' <param name="ValorPorDefeito">Valor por defeito </param>
    ''' <returns>string</returns>
    Friend Shared Function VerificaCampoNuloVemDaBaseDados(Data As Boolean, Valor As Object, ValorPorDefeito As Object) As String
        If Data = True Then
            'Se Data = True então perder a formatação da data
            If (CDateMinha(Valor.ToString) = CDateMinha("01-01-1900")) Then
                Return ValorPorDefeito.ToString
            Else
                Return CDateMinha(Valor.ToString).To_ddmmyyyy_ZeroPadded
            End If
        Else
            Return VerificaCampoNuloVemDaBaseDados(Valor, ValorPorDefeito)
        End If


    End Function

    ''' <summary>
    ''' Verifica o valor nulo da base de dados para o campo de tabela que é passado como valor, e transforma em "" caso necessário. Preparada também para Datas ( Se a base de dados fôr o dia 01-01-1900 é tratama com nada caso o valor por defeito enviado também seja nada )
    ''' </summary>
    ''' <param name="Valor">Valor do Campo á data da Base de Dados</param>
    ''' <param name="ValorPorDefeito">Valor por defeito </param>
    ''' <returns>string</returns>
    Friend Shared Function VerificaCampoNuloVemDaBaseDados(Valor As Object, ValorPorDefeito As Object) As String
        ' Only DBNull is replaced by the default; any other value, including an empty string, is
        ' returned through ToString.
        If Valor Is DBNull.Value Then
            Return ValorPorDefeito.ToString
        Else
            Return Valor.ToString
        End If
    End Function


    ''' <summary>
    ''' Tries CDate under the current culture first. If that throws, it splits on "-" or "/" and
    ''' builds the date itself. Text with neither separator leaves dt at its default Date value, and
    ''' a conversion failure inside the fallback propagates.
    ''' </summary>
    Friend Shared Function CDateMinha(Data As String) As Date
        'Função que detecta automaticamente o formato da data

        Dim dt As Date
        Dim Ano As Integer
        Dim Mes As Integer
        Dim Dia As Integer
        Dim DataArray As String()
        Try
            Dim DataTeste As Date = CDate("31-08-2009")
            dt = CDate(Data)
            Return dt
        Catch ex As Exception
            DataArray = Nothing
            Ano = 0
            Mes = 0
            Dia = 0
            Select Case True
                Case InStr(Data, "-", vbTextCompare) <> 0
                    DataArray = Split(Data, "-")
                    ' A first part above 100 can only be a year, so the text is read as
                    ' year-month-day. Otherwise it is read as day-month-year, and a year part
                    ' longer than four characters, e.g. "2010 10:30", keeps its first four
                    ' characters.
                    If CInt(DataArray(0)) > 100 Then
                        'Primeiro Valor 01/09/2009
                        Dia = CInt(DataArray(2)) 'Primeiro valor = Dia
                        Mes = CInt(DataArray(1)) 'Segundo valor = Mês
                        If Len(DataArray(0)) > 4 Then
                            Ano = CInt(Mid(DataArray(0), 1, 4)) 'Terceiro Valor = Ano
                        Else
                            Ano = CInt(DataArray(0)) 'Terceiro Valor = Ano
                        End If
                    Else
                        'Primeiro Valor 1/9/2009
                        Dia = CInt(DataArray(0)) 'Primeiro valor = Dia
                        Mes = CInt(DataArray(1)) 'Segundo valor = Mês
                        If Len(DataArray(2)) > 4 Then
                            Ano = CInt(Mid(DataArray(2), 1, 4)) 'Terceiro Valor = Ano
                        Else
                            Ano = CInt(DataArray(2)) 'Terceiro Valor = Ano
                        End If
                    End If
                    dt = New Date(Ano, Mes, Dia)
                Case InStr(Data, "/", vbTextCompare) <> 0
                    ' Slash text is read month first: "03/15/2010" gives day 15 of March. A
                    ' trailing time after the year is cut off the same way as above.
                    DataArray = Split(Data, "/")
                    'O mês e dia podem conter dois digitos
                    If Len(DataArray(2)) > 4 Then
                        Ano = CInt(Mid(DataArray(2), 1, 4)) 'Terceiro Valor = Ano
                    Else
                        Ano = CInt(DataArray(2)) 'Terceiro Valor = Ano
                    End If
                    dt = New Date(Ano, CInt(DataArray(0)), CInt(DataArray(1)))
            End Select
            Return dt
        End Try

    End Function

    ''' <summary>
    ''' Allows Enter/Return, Escape, key codes 8, 9 and 10, comma (44), period (46) and the digits
    ''' 0-9 (48-57); anything else returns False.
    ''' </summary>
    Friend Shared Function ENumero(Tecla As Integer) As Boolean
        Dim Retorno As Boolean = True

        Select Case Tecla
            Case Keys.Enter, Keys.Return, Keys.Escape, 8, 9, 10, 44, 46, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57
            Case Else
                Retorno = False
        End Select
        ENumero = Retorno
    End Function

    ''' <summary>
    ''' Returns the key code to accept or 0 to reject. A period is returned as a comma, so the box
    ''' always uses a comma as decimal separator, and a second comma is refused when the text
    ''' already contains one.
    ''' </summary>
    Friend Shared Function VerificaCampoKeyPressDecimais(caracter As Integer, ByVal Txt As Gizmox.WebGUI.Forms.TextBox) As Integer
        'Verifica se pode inserir o caracter escrito ( NUMEROS )

        'Verificar se é numero
        If ENumero(caracter) = False Then
            VerificaCampoKeyPressDecimais = 0
            Exit Function
        End If
        'Verifica se só tem uma virgula

        If caracter = 46 Then caracter = 44
        If caracter = 44 Then
            If InStr(1, Txt.Text, ",") > 0 Then
                VerificaCampoKeyPressDecimais = 0
                Exit Function
            End If
        End If


        VerificaCampoKeyPressDecimais = caracter
    End Function


    Friend Shared Function VerificaCampoKeyPressInteiros(caracter As Integer) As Integer
        'Verifica se pode inserir o caracter escrito ( NUMEROS )

        'Verificar se é numero e se não é virgula nem ponto
        If ENumero(caracter) = False Or Chr(caracter) = "," Or Chr(caracter) = "." Then
            VerificaCampoKeyPressInteiros = 0
            Exit Function
        End If

        VerificaCampoKeyPressInteiros = caracter
    End Function


    ''' <summary>
    ''' A number whose text is not exactly 9 characters is rejected, which also rejects any value
    ''' that lost leading zeros by being an Integer. The 9th digit is the check digit.
    ''' </summary>
    Friend Shared Function ValidaNIF(NIF As Integer) As Boolean
        If Len(CStr(NIF)) <> 9 Then
            ValidaNIF = False
            Exit Function
        End If

        Dim CheckDigit As Integer
        Dim Mult As Integer
        Dim soma As Integer
        Dim resto As Integer
        Dim NIFRAW As String
        CheckDigit = CInt(Strings.Right(CStr(NIF), 1))

        NIFRAW = CStr(NIF)

        Mult = 2
        soma = 0
        ' Digit k (k = 1 to 8) is weighted by k + 1. For 123456789: 1*2 + 2*3 + 3*4 + 4*5 + 5*6 +
        ' 6*7 + 7*8 + 8*9 = 240.
        Do
            soma = soma + (Mult * CInt(Mid(NIFRAW, Mult - 1, 1)))
            Mult = Mult + 1
        Loop While Mult <= 9

        ' 240 Mod 11 = 9, which equals the check digit 9, so 123456789 is accepted. A remainder of
        ' 10 requires a check digit of 0.
        resto = soma Mod 11

        If resto = 10 Then
            If CheckDigit = 0 Then
                ValidaNIF = True
                Exit Function
            Else
                ValidaNIF = False
                Exit Function
            End If
        Else
            If CheckDigit = resto Then
                ValidaNIF = True
                Exit Function
            Else
                ValidaNIF = False
                Exit Function
            End If
        End If

    End Function

    ''' <summary>
    ''' Adds the key or overwrites its value in the executable's configuration file and saves only
    ''' the changes. RefreshSection makes later AppSettings reads see the new value instead of the
    ''' cached one.
    ''' </summary>
    Public Shared Sub UpdateConfig(ByVal strKey As String, ByVal strValue As String)
        Dim config As System.Configuration.Configuration = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None)
        If config.AppSettings.Settings(strKey) Is Nothing Then
            config.AppSettings.Settings.Add(strKey, strValue)
        Else
            config.AppSettings.Settings(strKey).Value = strValue
        End If
        config.Save(System.Configuration.ConfigurationSaveMode.Modified)
        System.Configuration.ConfigurationManager.RefreshSection("appSettings")
    End Sub

    ''' <summary>
    ''' Builds the long Portuguese date "Dia de Mes de Ano", optionally preceded by the weekday and
    ''' a comma. The weekday is lowercase, the month capitalised and the day not zero-padded, e.g.
    ''' day 5 of March gives "5 de Março de " followed by the year.
    ''' </summary>
    Public Shared Function ConstroiDataExtenso(Data As Date, ColocaDiaSemana As Boolean) As String

        'Esta função está escrita em português de Portugal por isso o 'ão' esta a '', pois em Portugal não há 'ãos' , mas há 'ões' ;)

        Dim DiaSemana As String = ""
        Dim Dia As Integer = 0
        Dim Mes As String = ""
        Dim Ano As Integer = 0

        'COLOCAR O DIA DA SEMANA
        Select Case Data.DayOfWeek

            Case DayOfWeek.Sunday : DiaSemana = "domingo"
            Case DayOfWeek.Monday : DiaSemana = "segunda-feira"
            Case DayOfWeek.Tuesday : DiaSemana = "terça-feira"
            Case DayOfWeek.Wednesday : DiaSemana = "quarta-feira"
            Case DayOfWeek.Thursday : DiaSemana = "quinta-feira"
            Case DayOfWeek.Friday : DiaSemana = "sexta-feira"
            Case DayOfWeek.Saturday : DiaSemana = "sábado"

        End Select

        'Dia

        Dia = Data.Day

        'Mês

        Select Case Data.Month

            Case 1 : Mes = "Janeiro"
            Case 2 : Mes = "Fevereiro"
            Case 3 : Mes = "Março"
            Case 4 : Mes = "Abril"
            Case 5 : Mes = "Maio"
            Case 6 : Mes = "Junho"
            Case 7 : Mes = "Julho"
            Case 8 : Mes = "Agosto"
            Case 9 : Mes = "Setembro"
            Case 10 : Mes = "Outubro"
            Case 11 : Mes = "Novembro"
            Case 12 : Mes = "Dezembro"

        End Select

        'Ano

        Ano = Data.Year

        If ColocaDiaSemana Then
            ConstroiDataExtenso = DiaSemana & ", " & CStr(Dia) & " de " & Mes & " de " & CStr(Ano)
        Else
            ConstroiDataExtenso = CStr(Dia) & " de " & Mes & " de " & CStr(Ano)
        End If

    End Function

    ''' <summary>
    ''' Breaks text into pieces for a single-quoted literal in an expression language that has
    ''' chr(). A single quote becomes "' + chr(39) + '", so "O'Neil" turns into "O' + chr(39) +
    ''' 'Neil". Double quotes and CRLF pairs are handled the same way.
    ''' </summary>
    Public Shared Function FazTexto(ByVal Txt As String) As String
        Dim Valor As String = Txt
        Valor = Replace(Valor, "'", "' + chr(39) + '")
        Valor = Replace(Valor, """", "' + chr(34) + '")
        Valor = Replace(Valor, vbCrLf, "' + chr(13) + chr(10) + '")
        Return Valor
    End Function

#Region "Validadores (para usar nos TextBoxValidation)"

    ' O nome do validador pode ser o que quisermos mas deve seguir o nome da funcionalidade. Ex: Validação de numero de porta, 
    ' de Cod. Postal. Não deve referenciar regras, por exemplo: ImediatoDef. 
    ' Para usar usar no control: ex: txtCp4.Validations.Add(Utils.PositiveInteger())

    Public Shared Function PositiveDecimal() As Gizmox.WebGUI.Forms.TextBoxValidation
        Dim errorMessage = "Este campo espera um número decimal maior ou igual a zero."
        Dim regex = "[0-9]+(,[0-9]+){0,1}"

        Return GenericValidator(regex, errorMessage, ",0-9")
    End Function

    ''' <summary>
    ''' One or more digits only; an empty field fails.
    ''' </summary>
    Public Shared Function PositiveInteger() As Gizmox.WebGUI.Forms.TextBoxValidation
        Dim errorMessage = "Este campo espera um número inteiro maior ou igual a zero."
        Dim regex = "[0-9]+"

        Return GenericValidator(regex, errorMessage, "0-9")
    End Function


    ''' <summary>
    ''' Same as PositiveInteger but the "*" lets an empty field pass.
    ''' </summary>
    Public Shared Function PositiveIntegerComVazios() As Gizmox.WebGUI.Forms.TextBoxValidation
        Dim errorMessage = "Este campo espera um número inteiro maior ou igual a zero."
        Dim regex = "[0-9]*"

        Return GenericValidator(regex, errorMessage, "0-9")
    End Function

    ''' <summary>
    ''' Either empty or a single digit from 1 to 5.
    ''' </summary>
    Public Shared Function PositiveIntegerComVazios1A5() As Gizmox.WebGUI.Forms.TextBoxValidation
        Dim errorMessage = "Este campo espera um número inteiro entre 1 e 5."
        Dim regex = "[1-5]?"

        Return GenericValidator(regex, errorMessage, "1-5")
    End Function

    ''' <summary>
    ''' Either empty or 1 to 20. The pattern is anchored, so "0" and "21" fail even though the
    ''' allowed characters include 0-9.
    ''' </summary>
    Public Shared Function PositiveIntegerComVazios1A20() As Gizmox.WebGUI.Forms.TextBoxValidation
        Dim errorMessage = "Este campo espera um número inteiro entre 1 e 20."
        Dim regex = "(20|1[0-9]|[1-9])?"

        Return GenericValidator(regex, errorMessage, "0-9")
    End Function

    ''' <summary>
    ''' Exactly 7 or 8 digits.
    ''' </summary>
    Public Shared Function NumeroBI() As Gizmox.WebGUI.Forms.TextBoxValidation
        Dim errorMessage = "Este campo espera um número com 7 ou 8 digitos."
        Dim regex = "[0-9]{7,8}"

        Return GenericValidator(regex, errorMessage, ",0-9")
    End Function

    ''' <summary>
    ''' Wraps the pattern in ^ and $ so it must match the whole value, and builds the client-side
    ''' expression String(value).match(/^...$/). That expression, the message and allowedChars go to
    ''' TextBoxValidation. Patterns are inserted as-is, so a "/" in one would end the literal.
    ''' </summary>
    Private Shared Function GenericValidator(ByVal regex As String, ByVal errorMessage As String, ByVal allowedChars As String) As Gizmox.WebGUI.Forms.TextBoxValidation

        Dim validation = String.Format("String(value).match(/^{0}$/)", regex)
        Dim validator = New Gizmox.WebGUI.Forms.TextBoxValidation(validation, errorMessage, allowedChars)
        Return validator

    End Function

    ''' <summary>
    ''' Passes an empty allowedChars string to the three-argument version.
    ''' </summary>
    Private Shared Function GenericValidator(ByVal regex As String, ByVal errorMessage As String) As Gizmox.WebGUI.Forms.TextBoxValidation
        Return GenericValidator(regex, errorMessage, "")
    End Function

#End Region

    ''' <summary>
    ''' Verifica se uma data está dentro dos limites de data definidos. É inclusivo do limite superior, e exclusivo do inferior.
    ''' </summary>
    ''' <param name="Data">
    ''' Data em causa
    ''' </param>
    ''' <param name="LimiteInferior">
    ''' Limite de data mais antiga que 'Data' pode adquirir
    ''' </param>
    ''' <param name="LimiteSuperior">
    ''' Limite de data mais recente que 'Data' pode adquirir
    ''' </param>
    ''' <param name="MostraMensagem">
    ''' Mostra mensagem de erro de acordo
    ''' </param>
    ''' <returns>
    ''' True se 'Data' está dentro dos limites (incluido), False caso contrário
    ''' </returns>
    Public Shared Function VerificaDataEntreLimites(ByVal Data As DateTime, ByVal LimiteInferior As DateTime, ByVal LimiteSuperior As DateTime, ByVal MostraMensagem As Boolean) As Boolean

        If Data < LimiteInferior Or Data > LimiteSuperior Then
            If MostraMensagem Then
                MessageBox.Show("Data inválida.", "Validação de Campos", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Retorna o endereço RealPath do Application Physical WEB
    ''' </summary>
    ''' <param name="myForm"></param>
    ''' <returns></returns>
    Public Shared Function GetVWGBaseURL(ByRef myForm As Gizmox.WebGUI.Forms.Control) As String
        Dim req As System.Web.HttpRequest
        Dim TheURI As System.Uri

        req = myForm.Context.HttpContext.Request
        TheURI = req.Url

        Return TheURI.Scheme & "://" & TheURI.Host & ":" & TheURI.Port & Replace(System.IO.Path.GetDirectoryName(TheURI.AbsolutePath), "\", "/") & "/"
    End Function

    ''' <summary>
    ''' Retorna o endereço RealPath do Application Physical WEB, a partir do Control
    ''' </summary>
    ''' <param name="myForm"></param>
    ''' <returns></returns>
    Public Shared Function GetPhysicalWebPath(ByRef myForm As Gizmox.WebGUI.Forms.Control) As String
        Dim Localizacao As String
        ' MapPath resolves the application's virtual root to a folder. A backslash is appended and
        ' any doubled backslash collapsed, so the result ends in exactly one separator whether or
        ' not MapPath already ended with one.
        Localizacao = myForm.Context.Server.MapPath(myForm.Context.HttpContext.Request.ApplicationPath)
        Localizacao &= "\"
        Localizacao = Replace(Localizacao, "\\", "\")
        Return Localizacao
    End Function


    ''' <summary>
    ''' Returns the application folder plus "Temp\", or "Temp\&lt;IDUtilizador&gt;\" when the id is
    ''' not 0, creating each missing folder first. The result always ends with a backslash, ready
    ''' for a filename to be appended.
    ''' </summary>
    Public Shared Function GetPhysicalWebPathPastaTemporaria(ByRef myForm As Gizmox.WebGUI.Forms.Control, IDUtilizador As Integer) As String
        Dim Localizacao As String
        Localizacao = myForm.Context.Server.MapPath(myForm.Context.HttpContext.Request.ApplicationPath)
        Localizacao &= "\"
        Localizacao = Replace(Localizacao, "\\", "\")

        If IDUtilizador <> 0 Then
            If Not IO.Directory.Exists(Localizacao & "Temp") Then
                IO.Directory.CreateDirectory(Localizacao & "Temp")
            End If

            If Not IO.Directory.Exists(Localizacao & "Temp\" & IDUtilizador) Then
                IO.Directory.CreateDirectory(Localizacao & "Temp\" & IDUtilizador)
            End If

            Localizacao &= "Temp\" & IDUtilizador & "\"
        Else
            If Not IO.Directory.Exists(Localizacao & "Temp") Then
                IO.Directory.CreateDirectory(Localizacao & "Temp")
            End If

            Localizacao &= "Temp\"
        End If
        Return Localizacao
    End Function

    ''' <summary>
    ''' Devolve o PhysicalPath para um qualquer ficheiro
    ''' </summary>
    ''' <param name="myForm"></param>
    ''' <param name="myFolder"></param>
    ''' <param name="myFilename"></param>
    ''' <param name="myCustomRootPath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetPhysicalPath(ByRef myForm As Gizmox.WebGUI.Forms.Control, _
                                            ByVal myFolder As String, _
                                            ByVal myFilename As String, _
                                            Optional ByVal myCustomRootPath As String = Nothing) As String
        ' Folder and filename are concatenated as given, so myFolder must carry its own trailing
        ' separator. A custom root is treated as a virtual path and goes through MapPath, while
        ' the default root is already physical.
        If myCustomRootPath Is Nothing Then
            Dim PhysicalWebPath = GetPhysicalWebPath(myForm)
            Return PhysicalWebPath & myFolder & myFilename
        Else
            Return myForm.Context.Server.MapPath(myCustomRootPath & myFolder & myFilename)
        End If
    End Function

    ''' <summary>
    ''' Retorna o ASP.NETPath para Razor node, usando um HttpContext
    ''' </summary>
    ''' <param name="myContext"></param>
    ''' <returns></returns>
    Public Shared Function GetASPNETBaseURL(ByRef myContext As System.Web.HttpContext) As String
        Dim req As System.Web.HttpRequest
        Dim TheURI As System.Uri
        Dim AppPath As String


        req = myContext.Request
        TheURI = req.Url

        AppPath = req.ApplicationPath
        If Not AppPath.EndsWith("/") Then
            AppPath &= "/"
        End If

        Return TheURI.Scheme & "://" & TheURI.Host & ":" & TheURI.Port & AppPath

    End Function

    ''' <summary>
    ''' Retorna o ASP.NET BaseUrl para Razor node, usando um Context Control
    ''' </summary>
    ''' <param name="myForm"></param>
    ''' <returns></returns>
    Public Shared Function GetASPNETBaseURL(ByRef myForm As Gizmox.WebGUI.Forms.Control) As String
        ' Delegates to the HttpContext overload using the control's context.
        Return GetASPNETBaseURL(myForm.Context.HttpContext)
    End Function


    ''' <summary>
    ''' Fills the combo with a blank entry keyed 0 and Monday to Saturday keyed 2 to 7; Sunday has
    ''' no entry. The selection is cleared after Gui.FillCombo so the combo starts with nothing
    ''' chosen.
    ''' </summary>
    Public Shared Sub PreencheComboDiasSemana(cmb As Gizmox.WebGUI.Forms.ComboBox)
        Dim Tab As New DataTable
        Tab.Columns.Add("PK_Dia", GetType(Integer))
        Tab.Columns.Add("Dia", GetType(String))
        Tab.AcceptChanges()
        Tab.Rows.Add(0, " ")
        Tab.Rows.Add(2, "Segunda-Feira")
        Tab.Rows.Add(3, "Terça-Feira")
        Tab.Rows.Add(4, "Quarta-Feira")
        Tab.Rows.Add(5, "Quinta-Feira")
        Tab.Rows.Add(6, "Sexta-Feira")
        Tab.Rows.Add(7, "Sábado")
        Tab.AcceptChanges()
        Gui.FillCombo(cmb, Tab, "Dia", "PK_Dia")
        cmb.SelectedItem = Nothing
    End Sub

    Public Shared Sub DestroiControlosPainel(PA As Gizmox.WebGUI.Forms.Panel)
        Dim Ctrl As Gizmox.WebGUI.Forms.Control

        ' Counts down so the indices stay valid if disposing a control takes it out of the
        ' collection. Clear then empties whatever is left.
        For i As Integer = PA.Controls.Count - 1 To 0 Step -1
            Ctrl = PA.Controls(i)
            Ctrl.Dispose()
        Next
        PA.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Reads the OS caption through WMI and keeps the last non-null one. Any failure is swallowed
    ''' and gives "".
    ''' </summary>
    Public Shared Function GetOSInfo() As String
        'Get Operating system information.
        Dim returnValue As String = ""
        Try
            'Get OperatingSystem information from the ManagementObject.
            Using searcher As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher("SELECT Caption FROM Win32_OperatingSystem")
                Using results As System.Management.ManagementObjectCollection = searcher.Get()
                    For Each os As System.Management.ManagementBaseObject In results
                        If os("Caption") Is Nothing Then Continue For
                        'Get the Caption values, and the first will be the PC OS info.
                        returnValue = os("Caption").ToString
                    Next
                End Using
            End Using
        Catch
        End Try
        Return returnValue.Trim
    End Function


    ''' <summary>
    ''' Carries the four Win32_OperatingSystem memory figures exactly as WMI reports them;
    ''' TotalPhysicalMemory is filled from TotalVisibleMemorySize.
    ''' </summary>
    Public Class MemoryInfo
        Public Property TotalPhysicalMemory As Long
        Public Property FreePhysicalMemory As Long
        Public Property FreeVirtualMemory As Long
        Public Property TotalVirtualMemorySize As Long
    End Class

    ''' <summary>
    ''' Returns a MemoryInfo whose properties remain 0 if the WMI query or a conversion throws,
    ''' because the exception is swallowed.
    ''' </summary>
    Public Shared Function GetMemoryInfo() As MemoryInfo
        Dim memInfo As New MemoryInfo
        'This will get the total and avalible physical and virtual memory.
        Try
            ' Get total and available physical memory.
            Dim searcher As System.Management.SelectQuery = New System.Management.SelectQuery("Win32_ComputerSystem")
            ' The scope names the local machine explicitly in the \\machine\root\CIMV2 form.
            Dim scope = New System.Management.ManagementScope("\\" & Environment.MachineName & "\root\CIMV2")
            Using objOS As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher(scope, searcher)
                searcher = New System.Management.SelectQuery("Win32_OperatingSystem")
                objOS.Query = searcher
                ' Get runs the Win32_OperatingSystem query assigned just before it; with several
                ' result objects the last one's values win.
                Using osList As System.Management.ManagementObjectCollection = objOS.Get()
                    For Each os As System.Management.ManagementObject In osList
                        memInfo.TotalPhysicalMemory = os.Properties("TotalVisibleMemorySize").Value
                        memInfo.FreePhysicalMemory = os.Properties("FreePhysicalMemory").Value
                        memInfo.FreeVirtualMemory = os.Properties("FreeVirtualMemory").Value
                        memInfo.TotalVirtualMemorySize = os.Properties("TotalVirtualMemorySize").Value
                    Next
                End Using
            End Using

        Catch
        End Try
        Return memInfo
    End Function


End Class
