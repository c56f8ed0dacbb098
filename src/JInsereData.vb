''' <summary>
''' Date-picker dialog that hands its result back through the NovaData event. The caller calls
''' PopulateForm with a label for error messages, the starting text and whether a date is required.
''' That call fills txtData and sets the start date of MonthCalendar1. Every exit that reports a
''' value first closes and disposes the dialog, then raises NovaData.
''' </summary>
Public Class JInsereData

    Private _ValorData As String
    Private _NomeLabel As String
    Private _CampoObrigatorio As Boolean

    Public Sub PopulateForm(ByVal NomeLabelMostraNoErro As String, ByVal ValorMostraEmData As String, _
                            DataObrigatoria As Boolean)
        _NomeLabel = NomeLabelMostraNoErro
        _ValorData = ValorMostraEmData
        _CampoObrigatorio = DataObrigatoria

        txtData.Text = _ValorData
        txtData.Focus()

        ' The clear button is offered only when the date is optional.
        btApagar.Visible = (DataObrigatoria = False)

        ' Blank, mask-only or space-containing text starts the calendar at today, e.g.
        ' '__-__-____' is empty once underscores are removed.
        If Trim(_ValorData) = "__-__-____" Or _
           Trim(_ValorData) = "" Or _
           Trim(_ValorData) = "__/__/____" Or _
           Replace(_ValorData, "_", "") = "" Or _
           _ValorData.Contains(" ") Then
            MonthCalendar1.Value = Now.Date
        Else
            Try
                MonthCalendar1.Value = CDate(_ValorData).Date
            Catch ex As Exception

                Dim Dia As Integer
                Dim Mes As Integer
                Dim Ano As Integer

                ' Runs when CDate rejects the text: it splits on '-' (otherwise on '/') into day,
                ' month and year. A day above 31 or a month above 12 is replaced with today's, so
                ' '35-14-2020' becomes today's day and month in 2020. Any further failure, such as
                ' missing parts or non-numeric text, falls back to today.
                Try
                    If _ValorData.Contains("-") Then
                        Dia = Trim(Split(_ValorData, "-")(0))
                        Mes = Trim(Split(_ValorData, "-")(1))
                        Ano = Trim(Split(_ValorData, "-")(2))

                        If Dia > 31 Then Dia = Now.Day
                        If Mes > 12 Then Mes = Now.Month

                        Dim NovaData = New DateTime(Ano, Mes, Dia)

                        MonthCalendar1.Value = NovaData.Date

                    Else
                        Dia = Trim(Split(_ValorData, "/")(0))
                        Mes = Trim(Split(_ValorData, "/")(1))
                        Ano = Trim(Split(_ValorData, "/")(2))

                        If Dia > 31 Then Dia = Now.Day
                        If Mes > 12 Then Mes = Now.Month

                        Dim NovaData = New DateTime(Ano, Mes, Dia)

                        MonthCalendar1.Value = NovaData.Date
                    End If
                Catch
                    MonthCalendar1.Value = Now.Date
                End Try
            End Try
        End If

    End Sub

    Public Event NovaData(ByVal data As String)

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Blank input is rejected for a required date and the dialog stays open; for an optional
        ' date it closes and reports the mask placeholder, not an empty string.
        If _CampoObrigatorio Then
            If txtData.Text = "__-__-____" Or _
                Trim(Replace(txtData.Text, "-", "")) = "" Or _
                Trim(Replace(txtData.Text, "_", "")) = "" Then

                MyMsg.W("A data inserida para '" & _NomeLabel & "' é inválida !" & vbCrLf & "Formato da data : dd-mm-aaaa.")
                Exit Sub
            End If
        Else
            If txtData.Text = "__-__-____" Or _
                   Trim(Replace(txtData.Text, "-", "")) = "" Or _
                   Trim(Replace(txtData.Text, "_", "")) = "" Then

                _ValorData = "__-__-____"

                Me.Close()
                Dispose()

                RaiseEvent NovaData(_ValorData)
                Exit Sub
            End If
        End If

        If Not Utils.ValidaDatasCaixas("", txtData, False) Then
            MyMsg.W("A data inserida para '" & _NomeLabel & "' é inválida !" & vbCrLf & "Formato da data : dd-mm-aaaa.")
            Exit Sub
        Else
            _ValorData = txtData.Text
        End If

        Me.Close()
        Dispose()

        RaiseEvent NovaData(_ValorData)
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthCalendar1.DateChanged
        Dim texto As System.DateTime = MonthCalendar1.Value
        Dim NewDate As DateTime = texto.Date

        ' Zero-padding makes day 5 and month 3 come out as '05-03-' followed by the year.
        Dim _dia As String = NewDate.Day.ToString().PadLeft(2, "0")
        Dim _mes As String = NewDate.Month.ToString().PadLeft(2, "0")

        _ValorData = String.Join("-", _dia, _mes, NewDate.Year)

        Me.Close()
        Dispose()

        RaiseEvent NovaData(_ValorData)

    End Sub

    ''' <summary>
    ''' Closes without raising NovaData, so the caller receives no new value.
    ''' </summary>
    Private Sub BtFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        Dispose()
    End Sub

    Private Sub btApagar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApagar.Click
        Me.Close()
        Dispose()

        ' Clearing reports an empty string, unlike a blank optional OK, which reports the mask
        ' placeholder.
        RaiseEvent NovaData("")
    End Sub
End Class
