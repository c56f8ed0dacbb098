''' <summary>
''' Holds a class timetable configuration and a minutes-per-period value, and turns a typed start
''' time into a start and end pair. The grid list is read from and replaced on the same config
''' object, so callers and GetConfiguracao share that instance. GetTime reads the current
''' minutes-per-period on each call, so a later SetMinPorTempo changes the end times it returns.
''' </summary>
Public Class GrelhaHorariaVM

    Dim config As InovarServices.EducacaoFormacaoAdultos.ConfigTurmaGrelhaHoraria
    Dim minutosPorTempo As Integer


    Sub New(ByVal config As InovarServices.EducacaoFormacaoAdultos.ConfigTurmaGrelhaHoraria, ByVal minPorTempo As Integer)
        Me.config = config
        Me.minutosPorTempo = minPorTempo
    End Sub

    Public Function ListaGrelhaHoraria() As List(Of InovarServices.EducacaoFormacaoAdultos.RegistoHorario)
        Return config.Grelha
    End Function

    ''' <summary>
    ''' Returns a pair of start and end times, or two empty strings for blank input or a start that
    ''' EHora rejects.
    ''' </summary>
    Public Function GetTime(ByVal value As String) As List(Of String)
        Dim horas As New List(Of String)
        If Trim(value) = "" Then
            Return {"", ""}.ToList()
        End If

        Dim separador As String = ":"
        ' The first non-digit character becomes the separator, so "9h30" splits on "h"; with no
        ' such character the default ":" leaves the value whole.
        Dim letras As IEnumerable(Of Char) = Trim(value).Where(Function(x) Not IsNumeric(x))
        If letras.Count > 0 Then
            separador = letras(0).ToString()
        End If

        Dim sHoras = Split(Trim(value), separador)

        ' A lone hour gets zero minutes, so "9" becomes "09:00".
        If sHoras.Count = 1 Then
            horas.Add(sHoras(0).PadLeft(2, "0") & ":00")
        Else

            horas.Add(sHoras(0).PadLeft(2, "0") & ":" & sHoras(1).PadLeft(2, "0"))
        End If

        Dim util As New InovarServices.GLOBAL_.UtilService()
        If Not util.EHora(horas.First) Then
            Return {"", ""}.ToList()
        End If

        ' With 45 minutes per period, "9h30" gives "09:30" and "10:15". Only Hour and Minute are
        ' kept, so an end past midnight wraps to the early hours.
        Dim getTempoAtual As DateTime = DateTime.Parse(horas.First)
        Dim getAcrescimo As DateTime = getTempoAtual.AddMinutes(minutosPorTempo)

        horas.Add(getAcrescimo.Hour.ToString.PadLeft(2, "0") & ":" & getAcrescimo.Minute.ToString.PadLeft(2, "0"))
        Return horas
    End Function

    Public Function GetConfiguracao() As InovarServices.EducacaoFormacaoAdultos.ConfigTurmaGrelhaHoraria
        Return config
    End Function

    Public Sub SetListaGrelhaHoraria(lista As List(Of InovarServices.EducacaoFormacaoAdultos.RegistoHorario))
        config.Grelha = lista
    End Sub

    Public Sub SetMinPorTempo(min As Integer)
        Me.minutosPorTempo = min
    End Sub
End Class
