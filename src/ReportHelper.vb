' Keeps report parameters chosen on screens in the ASP.NET session, so that a later report run in
' the same session can read them. Every public property reads and writes one fixed key through
' SessionGet. Getters return 0, Nothing or an empty string when the key is absent or there is no
' HTTP context, so a stored 0 cannot be told apart from an unset value.
Imports System.Web

Public Class ReportHelper


#Region "Control de Faltas"

    ''' <summary>
    ''' Class selected for the absences reports; a read before any write returns 0.
    ''' </summary>
    Public Shared Property Reporting_FK_Turma As Integer
        Get
            If (SessionGet("current_Session_Reporting_FK_Turma") Is Nothing) Then
                Return 0
            End If

            Return CInt(SessionGet("current_Session_Reporting_FK_Turma"))

        End Get
        Set(value As Integer)
            SessionGet("current_Session_Reporting_FK_Turma") = value

        End Set
    End Property

#End Region

#Region "Sumários"
    ''' <summary>
    ''' Uses its own key, separate from Reporting_FK_Turma, so the summaries and absences screens
    ''' can hold different classes at the same time.
    ''' </summary>
    Public Shared Property Reporting_FK_Turma_Sumarios As Integer
        Get
            If (SessionGet("current_Session_Reporting_FK_Turma_Sumarios") Is Nothing) Then
                Return 0
            End If

            Return CInt(SessionGet("current_Session_Reporting_FK_Turma_Sumarios"))

        End Get
        Set(value As Integer)
            SessionGet("current_Session_Reporting_FK_Turma_Sumarios") = value

        End Set
    End Property

    ''' <summary>
    ''' Stores the whole module DTO object in the session; it returns Nothing when unset, so callers
    ''' must check before using its members.
    ''' </summary>
    Public Shared Property Reporting_ModuloTurma_Sumario As InovarServices.DALDTOs.DTOModulosPorTurma

        Get
            If SessionGet("current_Session_Reporting_ModuloTurma_Sumario") Is Nothing Then
                Return Nothing
            End If

            ' CType throws InvalidCastException if the key holds an object of another type.
            Return CType(SessionGet("current_Session_Reporting_ModuloTurma_Sumario"), InovarServices.DALDTOs.DTOModulosPorTurma)

        End Get
        Set(value As InovarServices.DALDTOs.DTOModulosPorTurma)
            SessionGet("current_Session_Reporting_ModuloTurma_Sumario") = value

        End Set
    End Property

    ''' <summary>
    ''' Follows the same pattern as the module property, but for a discipline DTO; because the keys
    ''' differ, both can be set at once.
    ''' </summary>
    Public Shared Property Reporting_DisciplinaTurma_Sumario As InovarServices.DALDTOs.DTODisciplinasEFA

        Get
            If SessionGet("current_Session_Reporting_DisciplinaTurma_Sumario") Is Nothing Then
                Return Nothing
            End If

            Return CType(SessionGet("current_Session_Reporting_DisciplinaTurma_Sumario"), InovarServices.DALDTOs.DTODisciplinasEFA)

        End Get
        Set(value As InovarServices.DALDTOs.DTODisciplinasEFA)
            SessionGet("current_Session_Reporting_DisciplinaTurma_Sumario") = value

        End Set
    End Property

    ''' <summary>
    ''' Month chosen for printing; it is 0 when never set, which lies outside 1 to 12.
    ''' </summary>
    Public Shared Property Reporting_Mes_Escolhido_Para_Impressao As Integer
        Get
            If (SessionGet("current_Session_Reporting_Mes_Escolhido_Para_Impressao") Is Nothing) Then
                Return 0
            End If

            Return CInt(SessionGet("current_Session_Reporting_Mes_Escolhido_Para_Impressao"))

        End Get
        Set(value As Integer)
            SessionGet("current_Session_Reporting_Mes_Escolhido_Para_Impressao") = value

        End Set
    End Property

    ''' <summary>
    ''' Year chosen for printing, with the same 0 default as the month.
    ''' </summary>
    Public Shared Property Reporting_Ano_Escolhido_Para_Impressao As Integer
        Get
            If (SessionGet("current_Session_Reporting_Ano_Escolhido_Para_Impressao") Is Nothing) Then
                Return 0
            End If

            Return CInt(SessionGet("current_Session_Reporting_Ano_Escolhido_Para_Impressao"))

        End Get
        Set(value As Integer)
            SessionGet("current_Session_Reporting_Ano_Escolhido_Para_Impressao") = value

        End Set
    End Property

    ''' <summary>
    ''' Unlike the other properties, its key lacks the Reporting prefix, so any code using the key
    ''' current_Session_Pk_Matricula shares this value.
    ''' </summary>
    Public Shared Property Reporting_Pk_Matricula As Integer
        Get
            If (SessionGet("current_Session_Pk_Matricula") Is Nothing) Then
                Return 0
            End If

            Return CInt(SessionGet("current_Session_Pk_Matricula"))

        End Get
        Set(value As Integer)
            SessionGet("current_Session_Pk_Matricula") = value

        End Set
    End Property
#End Region

#Region "Actas"
    ''' <summary>
    ''' Record key for the Actas reports; it is 0 when unset.
    ''' </summary>
    Public Shared Property Reporting_PK_EquipaPedagogicaActa As Integer
        Get
            If (SessionGet("current_Session_Reporting_PK_EquipaPedagogicaActa") Is Nothing) Then
                Return 0
            End If

            Return CInt(SessionGet("current_Session_Reporting_PK_EquipaPedagogicaActa"))

        End Get
        Set(value As Integer)
            SessionGet("current_Session_Reporting_PK_EquipaPedagogicaActa") = value

        End Set
    End Property


#End Region


#Region "Avaliação para Pauta"
    ''' <summary>
    ''' Each of the four evaluation values below uses its own key, so setting one leaves the others
    ''' at their earlier or default values.
    ''' </summary>
    Public Shared Property Reporting_FK_Turma_Avaliacao As Integer
        Get
            If (SessionGet("current_Session_Reporting_FK_Turma_Avaliacao") Is Nothing) Then
                Return 0
            End If

            Return CInt(SessionGet("current_Session_Reporting_FK_Turma_Avaliacao"))

        End Get
        Set(value As Integer)
            SessionGet("current_Session_Reporting_FK_Turma_Avaliacao") = value

        End Set
    End Property
    Public Shared Property Reporting_FK_Modulo_Avaliacao As Integer
        Get
            If (SessionGet("current_Session_Reporting_FK_Modulo_Avaliacao") Is Nothing) Then
                Return 0
            End If

            Return CInt(SessionGet("current_Session_Reporting_FK_Modulo_Avaliacao"))

        End Get
        Set(value As Integer)
            SessionGet("current_Session_Reporting_FK_Modulo_Avaliacao") = value

        End Set
    End Property


    Public Shared Property Reporting_FK_Disciplina_Avaliacao As Integer
        Get
            If (SessionGet("current_Session_Reporting_FK_Disciplina_Avaliacao") Is Nothing) Then
                Return 0
            End If

            Return CInt(SessionGet("current_Session_Reporting_FK_Disciplina_Avaliacao"))

        End Get
        Set(value As Integer)
            SessionGet("current_Session_Reporting_FK_Disciplina_Avaliacao") = value

        End Set
    End Property

    ''' <summary>
    ''' Returns an empty string rather than Nothing when unset, so callers can compare or
    ''' concatenate without a null check.
    ''' </summary>
    Public Shared Property Reporting_Tipo_Modulo_Avaliacao As String
        Get
            If (SessionGet("current_Session_Reporting_Tipo_Modulo_Avaliacao") Is Nothing) Then
                Return ""
            End If

            Return CStr(SessionGet("current_Session_Reporting_Tipo_Modulo_Avaliacao"))

        End Get
        Set(value As String)
            ' Storing Nothing leaves the key empty, and the getter then returns an empty string.
            SessionGet("current_Session_Reporting_Tipo_Modulo_Avaliacao") = value

        End Set
    End Property
#End Region
#Region "Base Session"
    ''' <summary>
    ''' Serves as the gateway for every property above. The getter returns Nothing outside a
    ''' request, so reads fall back to defaults, while the setter needs both HttpContext.Current and
    ''' its Session to exist.
    ''' </summary>
    Private Shared Property SessionGet(key As String) As Object
        Get
            If (HttpContext.Current Is Nothing) Then Return Nothing
            Return HttpContext.Current.Session.Item(key)
        End Get
        Set(value As Object)
            HttpContext.Current.Session.Item(key) = value

        End Set
    End Property
#End Region

End Class
