' Keeps per-user state for the web application in the ASP.NET session: academic-year values and
' period dates, school identity and configuration flags, the logged-in user's type flags, and
' e-mail settings. Each shared property reads and writes a single session entry through the two
' private helpers. Its key is the property name prefixed with current_Session_, except UserRoles,
' which uses its own plain key. Values last across requests of the same session, so a setter must
' have run earlier in that session for a getter to see real data. Otherwise the getter returns a
' type default or a fixed fallback instead of failing.
Imports System.Web

''' <summary>
''' Has no instance state: every member is Shared, so pages call UserHelper.Property directly. The
''' data is scoped to each user's session rather than to any object, and two users never see each
''' other's values.
''' </summary>
Public Class UserHelper
	''' <summary>
	''' Returns the raw session object for key, or Nothing when no entry exists. Every getter except
	''' UserRoles goes through it. Most getters call it twice, once to test for Nothing and once to
	''' convert, so each read touches the session twice.
	''' </summary>
	Private Shared Function getSessionGet(ByVal key As String) As Object
		' HttpContext.Current is Nothing outside a request, for example on a background thread.
		' Session is Nothing when session state is not enabled for the handler. Either case throws
		' NullReferenceException here, and so does every property that relies on this helper.
		Return HttpContext.Current.Session(key)
	End Function

	''' <summary>
	''' Stores value under key and replaces any earlier value. If Nothing is passed, the key then
	''' reads as Nothing, which the getters treat the same as a key that was never set.
	''' </summary>
	Private Shared Sub setSessionGet(ByVal key As String, ByVal value As Object)
		HttpContext.Current.Session(key) = value
	End Sub

	''' <summary>
	''' Role names for the current user, kept under the plain key userroles instead of the
	''' current_Session_ prefix. The getter has no Nothing check, so before the setter runs it
	''' returns Nothing, and callers must test for that before looping. A value that is not a String
	''' array would fail the implicit conversion on return.
	''' </summary>
	Public Shared Property UserRoles() As String()
		Get
			Return HttpContext.Current.Session("userroles")
		End Get
		Set(value As String())
			HttpContext.Current.Session("userroles") = value
		End Set
	End Property


	''' <summary>
	''' When the key is missing, this Integer getter returns Nothing, which for an Integer becomes
	''' 0. A missing year and a stored 0 therefore read the same. Convert.ToInt32 accepts the boxed
	''' Integer the setter stores, and it would also turn a numeric string such as "2023" into 2023.
	''' </summary>
	Public Shared Property AnoLectivoInteiro() As Integer
		Get
			' The explicit branch exists so each property can choose its own fallback.
			' Convert.ToInt32(Nothing) would already give 0 here, but IDDaEscola uses the same
			' shape to return 1 instead.
			If getSessionGet("current_Session_AnoLectivoInteiro") Is Nothing Then
				Return Nothing
			Else
				Return Convert.ToInt32(getSessionGet("current_Session_AnoLectivoInteiro"))
			End If
		End Get
		Set(value As Integer)
			setSessionGet("current_Session_AnoLectivoInteiro", value)
		End Set
	End Property

	''' <summary>
	''' String form of the academic year, independent of AnoLectivoInteiro. Setting one does not
	''' update the other. An absent entry yields "" rather than Nothing, so callers can concatenate
	''' or compare without a null test.
	''' </summary>
	Public Shared Property AnoLectivoTexto() As String
		Get
			If getSessionGet("current_Session_AnoLectivoTexto") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_AnoLectivoTexto"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_AnoLectivoTexto", value)
		End Set
	End Property


	''' <summary>
	''' Active period number. It reads 0 before being set, through the same Nothing-to-Integer rule
	''' as AnoLectivoInteiro.
	''' </summary>
	Public Shared Property AnoLectivoPeriodoActivo() As Integer
		Get
			If getSessionGet("current_Session_AnoLectivoPeriodoActivo") Is Nothing Then
				Return Nothing
			Else
				Return Convert.ToInt32(getSessionGet("current_Session_AnoLectivoPeriodoActivo"))
			End If
		End Get
		Set(value As Integer)
			setSessionGet("current_Session_AnoLectivoPeriodoActivo", value)
		End Set
	End Property

	''' <summary>
	''' Inicio do 1º Período do Ano Lectivo activo
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property AnoLectivoInicio1Periodo() As DateTime
		Get
			' Unlike the Integer and String getters, the DateTime getters skip the Nothing check.
			' Convert.ToDateTime(Nothing) returns DateTime.MinValue, so an unset date reads as
			' that value rather than raising an error.
			Return Convert.ToDateTime(getSessionGet("current_Session_AnoLectivoInicio1Periodo"))
		End Get
		Set(value As DateTime)
			' The DateTime is boxed into the session unchanged, so the getter's conversion returns
			' the same instant. If a string were stored under this key instead, Convert.ToDateTime
			' would parse it with the current culture.
			setSessionGet("current_Session_AnoLectivoInicio1Periodo", value)
		End Set
	End Property

	''' <summary>
	''' Finde do 1º Período do Ano Lectivo activo
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property AnoLectivoFim1Periodo() As DateTime
		Get
			' Reads DateTime.MinValue when unset. A range test such as someDate >=
			' AnoLectivoInicio1Periodo And someDate <= AnoLectivoFim1Periodo is therefore False
			' for every real date until this setter has run.
			Return Convert.ToDateTime(getSessionGet("current_Session_AnoLectivoFim1Periodo"))
		End Get
		Set(value As DateTime)
			setSessionGet("current_Session_AnoLectivoFim1Periodo", value)
		End Set
	End Property

	''' <summary>
	''' Inicio do 2º Período do Ano Lectivo activo
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property AnoLectivoInicio2Periodo() As DateTime
		Get
			' Same unset behaviour as the first-period dates: DateTime.MinValue until the setter
			' has run.
			Return Convert.ToDateTime(getSessionGet("current_Session_AnoLectivoInicio2Periodo"))
		End Get
		Set(value As DateTime)
			setSessionGet("current_Session_AnoLectivoInicio2Periodo", value)
		End Set
	End Property

	''' <summary>
	''' Fim do 2º Período do Ano Lectivo activo
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property AnoLectivoFim2Periodo() As DateTime
		Get
			' Each start and end date has its own key. Nothing here checks that a start precedes
			' its end.
			Return Convert.ToDateTime(getSessionGet("current_Session_AnoLectivoFim2Periodo"))
		End Get
		Set(value As DateTime)
			setSessionGet("current_Session_AnoLectivoFim2Periodo", value)
		End Set
	End Property

	''' <summary>
	''' Inicio do 3º Período do Ano Lectivo activo
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property AnoLectivoInicio3Periodo() As DateTime
		Get
			' Third-period start, read the same way. An unset value compares earlier than any real
			' date.
			Return Convert.ToDateTime(getSessionGet("current_Session_AnoLectivoInicio3Periodo"))
		End Get
		Set(value As DateTime)
			setSessionGet("current_Session_AnoLectivoInicio3Periodo", value)
		End Set
	End Property

	''' <summary>
	''' Fim do 3º Período do Ano Lectivo activo
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property AnoLectivoFim3Periodo() As DateTime
		Get
			' Third-period end. All six period dates must be set separately, because setting one
			' leaves the rest at DateTime.MinValue.
			Return Convert.ToDateTime(getSessionGet("current_Session_AnoLectivoFim3Periodo"))
		End Get
		Set(value As DateTime)
			setSessionGet("current_Session_AnoLectivoFim3Periodo", value)
		End Set
	End Property

	''' <summary>
	''' Text label for the active period, stored apart from the Integer AnoLectivoPeriodoActivo.
	''' Changing one leaves the other as it was, so both must be set to keep them in step.
	''' </summary>
	Public Shared Property AnoLectivoPeriodoActivoTexto() As String
		Get
			If getSessionGet("current_Session_AnoLectivoPeriodoActivoTexto") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_AnoLectivoPeriodoActivoTexto"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_AnoLectivoPeriodoActivoTexto", value)
		End Set
	End Property

	''' <summary>
	''' School identifier that defaults to 1 rather than 0 when the key is absent. The default
	''' applies only to a missing entry: after IDDaEscola = 0, the getter returns 0, not 1, because
	''' the test is Is Nothing, not the value.
	''' </summary>
	Public Shared Property IDDaEscola() As Integer
		Get
			If getSessionGet("current_Session_IDDaEscola") Is Nothing Then
				Return 1
			Else
				Return Convert.ToInt32(getSessionGet("current_Session_IDDaEscola"))
			End If
		End Get
		Set(value As Integer)
			setSessionGet("current_Session_IDDaEscola", value)
		End Set
	End Property

	''' <summary>
	''' Boolean getters convert with Convert.ToBoolean. The setter stores a real Boolean, while a
	''' stored string would have to be "True" or "False" in any case, since text such as "1" throws
	''' FormatException. This flag and the three Config flags after it default to True; all other
	''' Boolean properties default to False.
	''' </summary>
	Public Shared Property NumPautaTurmaProcesso() As Boolean
		Get
			If getSessionGet("current_Session_NumPautaTurmaProcesso") Is Nothing Then
				Return True
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_NumPautaTurmaProcesso"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_NumPautaTurmaProcesso", value)
		End Set
	End Property

	''' <summary>
	''' Defaults to True, so a session where it was never set behaves as if the option were on. A
	''' caller that wants False must set it explicitly.
	''' </summary>
	Public Shared Property ConfigTotalFaltasPorAnoLectivo() As Boolean
		Get
			If getSessionGet("current_Session_ConfigTotalFaltasPorAnoLectivo") Is Nothing Then
				Return True
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_ConfigTotalFaltasPorAnoLectivo"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_ConfigTotalFaltasPorAnoLectivo", value)
		End Set
	End Property

	''' <summary>
	''' Also defaults to True when absent. Only an explicit False turns it off.
	''' </summary>
	Public Shared Property ConfigMarcacaoSumariosDiario() As Boolean
		Get
			If getSessionGet("current_Session_ConfigMarcacaoSumariosDiario") Is Nothing Then
				Return True
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_ConfigMarcacaoSumariosDiario"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_ConfigMarcacaoSumariosDiario", value)
		End Set
	End Property

	''' <summary>
	''' Third Config flag defaulting to True. Its absent state and an explicit True read
	''' identically.
	''' </summary>
	Public Shared Property ConfigMarcacaoFaltasSumarioObrigatorio() As Boolean
		Get
			If getSessionGet("current_Session_ConfigMarcacaoFaltasSumarioObrigatorio") Is Nothing Then
				Return True
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_ConfigMarcacaoFaltasSumarioObrigatorio"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_ConfigMarcacaoFaltasSumarioObrigatorio", value)
		End Set
	End Property

	''' <summary>
	''' Defaults to False. Because it lives in one session, only the session that set it sees True;
	''' other users' sessions keep their own value or the default.
	''' </summary>
	Public Shared Property ActualizacaoBaseDadosEmCurso() As Boolean
		Get
			If getSessionGet("current_Session_ActualizacaoBaseDadosEmCurso") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_ActualizacaoBaseDadosEmCurso"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_ActualizacaoBaseDadosEmCurso", value)
		End Set
	End Property

	''' <summary>
	''' Stored under a different key from EscolaUsaWinGA further down. Writing one leaves the other
	''' unchanged, so a reader must use the same property its writer used.
	''' </summary>
	Public Shared Property EscolaUsaProgramaWinGA() As Boolean
		Get
			If getSessionGet("current_Session_EscolaUsaProgramaWinGA") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaUsaProgramaWinGA"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaUsaProgramaWinGA", value)
		End Set
	End Property

	''' <summary>
	''' Var que indica se a escola tem o Programa de Gestao de Recibos
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property EscolaTemProgramaGestRec() As Boolean
		Get
			' Reads False until set. It has its own key, so it is independent of
			' EscolaTemProgramaGestRecP and of the database name in EscolaNomeBDGestRec.
			If getSessionGet("current_Session_EscolaTemProgramaGestRec") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaTemProgramaGestRec"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaTemProgramaGestRec", value)
		End Set
	End Property

	''' <summary>
	''' Separate key from EscolaTemProgramaGestRec. Nothing here relates the two, so any combination
	''' of True and False can be stored.
	''' </summary>
	Public Shared Property EscolaTemProgramaGestRecP() As Boolean
		Get
			If getSessionGet("current_Session_EscolaTemProgramaGestRecP") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaTemProgramaGestRecP"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaTemProgramaGestRecP", value)
		End Set
	End Property

	''' <summary>
	''' Printing name, kept apart from EscolaNomeEscola. Each is set on its own, and both read ""
	''' until then.
	''' </summary>
	Public Shared Property EscolaNomeEscolaImpressao() As String
		Get
			If getSessionGet("current_Session_EscolaNomeEscolaImpressao") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaNomeEscolaImpressao"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaNomeEscolaImpressao", value)
		End Set
	End Property

	'aqui pode-se guardar o nome da Direcao Regional (DRCP) e na tabela tinha que ir para a coluna Psp_Morada...

	Public Shared Property EscolaNomeEscola() As String
		Get
			' Reads "" when unset. Setting EscolaNomeEscolaImpressao does not fill this value in.
			If getSessionGet("current_Session_EscolaNomeEscola") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaNomeEscola"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaNomeEscola", value)
		End Set
	End Property

	Public Shared Property EscolaCodigoEscolaMISI() As String
		Get
			' Stored and returned as text, so any leading zeros in the code are kept. An unset
			' code reads "".
			If getSessionGet("current_Session_EscolaCodigoEscolaMISI") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaCodigoEscolaMISI"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaCodigoEscolaMISI", value)
		End Set
	End Property

	Public Shared Property EscolaNomePresidente() As String
		Get
			' Returns "" until set, the same as the other name fields of the school.
			If getSessionGet("current_Session_EscolaNomePresidente") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaNomePresidente"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaNomePresidente", value)
		End Set
	End Property

	Public Shared Property EscolaNomeChefeServicos() As String
		Get
			' Plain String with "" as its unset value.
			If getSessionGet("current_Session_EscolaNomeChefeServicos") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaNomeChefeServicos"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaNomeChefeServicos", value)
		End Set
	End Property

	''' <summary>
	''' The only String property with a non-empty fallback: with nothing stored it returns the
	''' literal VencimentosAcores. If "" is stored through the setter, the getter then returns "",
	''' because the fallback is chosen only on Nothing, not on an empty string.
	''' </summary>
	Public Shared Property EscolaNomeBDGestRec() As String
		Get
			If getSessionGet("current_Session_EscolaNomeBDGestRec") Is Nothing Then
				Return "VencimentosAcores"
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaNomeBDGestRec"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaNomeBDGestRec", value)
		End Set
	End Property

	Public Shared Property EscolaMoradaEscola() As String
		Get
			' Address fields are free text. No format is checked on set, and each reads "" when
			' absent.
			If getSessionGet("current_Session_EscolaMoradaEscola") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaMoradaEscola"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaMoradaEscola", value)
		End Set
	End Property

	Public Shared Property EscolaCodigoPostalEscola() As String
		Get
			' Postal code kept as a String, so its separator and leading zeros survive. It reads
			' "" when unset.
			If getSessionGet("current_Session_EscolaCodigoPostalEscola") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaCodigoPostalEscola"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaCodigoPostalEscola", value)
		End Set
	End Property

	Public Shared Property EscolaTelefoneEscola() As String
		Get
			' Phone numbers are Strings, so a leading + or 0 is kept exactly as stored.
			If getSessionGet("current_Session_EscolaTelefoneEscola") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaTelefoneEscola"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaTelefoneEscola", value)
		End Set
	End Property

	Public Shared Property EscolaTelemovelEscola() As String
		Get
			' Mobile number, stored as text like the landline and unvalidated.
			If getSessionGet("current_Session_EscolaTelemovelEscola") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaTelemovelEscola"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaTelemovelEscola", value)
		End Set
	End Property

	Public Shared Property EscolaFaxEscola() As String
		Get
			' Fax number, read back as "" until set.
			If getSessionGet("current_Session_EscolaFaxEscola") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaFaxEscola"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaFaxEscola", value)
		End Set
	End Property

	Public Shared Property EscolaEmailEscola() As String
		Get
			' The address is stored as given, without validation. Callers get "" when it was never
			' set.
			If getSessionGet("current_Session_EscolaEmailEscola") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaEmailEscola"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaEmailEscola", value)
		End Set
	End Property

	Public Shared Property EscolaFreguesiaEscola() As String
		Get
			' Reads "" when absent, like every other address field of the school.
			If getSessionGet("current_Session_EscolaFreguesiaEscola") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaFreguesiaEscola"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaFreguesiaEscola", value)
		End Set
	End Property

	' tipo do Git_ID da bd do programa com a entidade
	'3 - Chefe de Serviços Administrativos
	'8 - Director Regional
	'4 - Presidente
	'??? - Director
	Public Shared Property EscolaTipoChefeServicosAdministrativos() As String
		Get
			' Although the codes above are numeric, this value is stored and returned as a String.
			' A comparison must therefore be against text such as "3", not the Integer 3.
			If getSessionGet("current_Session_EscolaTipoChefeServicosAdministrativos") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaTipoChefeServicosAdministrativos"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaTipoChefeServicosAdministrativos", value)
		End Set
	End Property

	''' <summary>
	''' Var que indica o tipo da Escola: College, Director, President
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property EscolaTipoOrgaoGestao() As String
		Get
			' Free text with no fixed set of allowed values here. An unset entry reads "" rather
			' than any of the kinds named in the summary.
			If getSessionGet("current_Session_EscolaTipoOrgaoGestao") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaTipoOrgaoGestao"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaTipoOrgaoGestao", value)
		End Set
	End Property

	Public Shared Property EscolaConcelhoEscola() As String
		Get
			' Returns "" when unset. It is set independently of EscolaDistritoEscola.
			If getSessionGet("current_Session_EscolaConcelhoEscola") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaConcelhoEscola"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaConcelhoEscola", value)
		End Set
	End Property

	Public Shared Property EscolaDistritoEscola() As String
		Get
			' District text, read as "" until set.
			If getSessionGet("current_Session_EscolaDistritoEscola") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EscolaDistritoEscola"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EscolaDistritoEscola", value)
		End Set
	End Property

	Public Shared Property EscolaEscolaContinente() As Boolean
		Get
			' The Continente, Acores and Madeira flags are three separate keys. Nothing here keeps
			' exactly one of them True, so all can be False, which is the unset state, or several
			' True at once.
			If getSessionGet("current_Session_EscolaEscolaContinente") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaEscolaContinente"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaEscolaContinente", value)
		End Set
	End Property

	Public Shared Property EscolaEscolaAcores() As Boolean
		Get
			' False until set, independent of the other two region flags.
			If getSessionGet("current_Session_EscolaEscolaAcores") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaEscolaAcores"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaEscolaAcores", value)
		End Set
	End Property

	Public Shared Property EscolaEscolaMadeira() As Boolean
		Get
			' Third region flag, also False by default.
			If getSessionGet("current_Session_EscolaEscolaMadeira") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaEscolaMadeira"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaEscolaMadeira", value)
		End Set
	End Property

	Public Shared Property IDUtilizadorPrograma() As Integer
		Get
			' Program user id. It reads 0 when unset through the Nothing-to-Integer rule, so a
			' missing id and a stored 0 cannot be told apart.
			If getSessionGet("current_Session_IDUtilizadorPrograma") Is Nothing Then
				Return Nothing
			Else
				Return Convert.ToInt32(getSessionGet("current_Session_IDUtilizadorPrograma"))
			End If
		End Get
		Set(value As Integer)
			setSessionGet("current_Session_IDUtilizadorPrograma", value)
		End Set
	End Property

	Public Shared Property TipoUtilizadorProgramaAdministrador() As Boolean
		Get
			' The user-type flags are independent Booleans, each False until set. Nothing here
			' stops more than one from being True in the same session.
			If getSessionGet("current_Session_TipoUtilizadorProgramaAdministrador") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_TipoUtilizadorProgramaAdministrador"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_TipoUtilizadorProgramaAdministrador", value)
		End Set
	End Property

	''' <summary>
	''' Var que indica o tipo de utilizador Inovar
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property TipoUtilizadorProgramaInovar() As Boolean
		Get
			' False by default, like the other user-type flags. Setting it does not clear any
			' other type flag.
			If getSessionGet("current_Session_TipoUtilizadorProgramaInovar") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_TipoUtilizadorProgramaInovar"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_TipoUtilizadorProgramaInovar", value)
		End Set
	End Property

	Public Shared Property NomeUtilizador() As String
		Get
			' Display name of the logged-in user, "" until set.
			If getSessionGet("current_Session_NomeUtilizador") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_NomeUtilizador"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_NomeUtilizador", value)
		End Set
	End Property

	'Inovar Consulta - para consultar alunos e turmas
	Public Shared Property TipoUtilizadorProgramaConsulta() As Boolean
		Get
			' Separate key, False by default. It is read only through this property.
			If getSessionGet("current_Session_TipoUtilizadorProgramaConsulta") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_TipoUtilizadorProgramaConsulta"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_TipoUtilizadorProgramaConsulta", value)
		End Set
	End Property

	'coordenador efa
	Public Shared Property TipoUtilizadorProgramaCoordenadorEFA() As Boolean
		Get
			' Defaults to False. Its value is independent of TipoUtilizadorProgramaProfessor and
			' the other type flags.
			If getSessionGet("current_Session_TipoUtilizadorProgramaCoordenadorEFA") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_TipoUtilizadorProgramaCoordenadorEFA"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_TipoUtilizadorProgramaCoordenadorEFA", value)
		End Set
	End Property

	'professor
	Public Shared Property TipoUtilizadorProgramaProfessor() As Boolean
		Get
			' False until set. If a caller needs only one type active at a time, the other type
			' flags must be cleared by that caller.
			If getSessionGet("current_Session_TipoUtilizadorProgramaProfessor") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_TipoUtilizadorProgramaProfessor"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_TipoUtilizadorProgramaProfessor", value)
		End Set
	End Property

	'director de turma
	Public Shared Property TipoUtilizadorProgramaDirectorTurma() As Boolean
		Get
			' Defaults to False, set independently.
			If getSessionGet("current_Session_TipoUtilizadorProgramaDirectorTurma") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_TipoUtilizadorProgramaDirectorTurma"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_TipoUtilizadorProgramaDirectorTurma", value)
		End Set
	End Property

	'director de curso
	Public Shared Property TipoUtilizadorProgramaDirectorCurso() As Boolean
		Get
			' Defaults to False, set independently of the class-director flag above it.
			If getSessionGet("current_Session_TipoUtilizadorProgramaDirectorCurso") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_TipoUtilizadorProgramaDirectorCurso"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_TipoUtilizadorProgramaDirectorCurso", value)
		End Set
	End Property

	'Executivo
	Public Shared Property TipoUtilizadorProgramaExecutivo() As Boolean
		Get
			' False unless explicitly set to True in this session.
			If getSessionGet("current_Session_TipoUtilizadorProgramaExecutivo") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_TipoUtilizadorProgramaExecutivo"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_TipoUtilizadorProgramaExecutivo", value)
		End Set
	End Property

	'Aluno
	Public Shared Property TipoUtilizadorProgramaAluno() As Boolean
		Get
			' Defaults to False, like every other user-type flag.
			If getSessionGet("current_Session_TipoUtilizadorProgramaAluno") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_TipoUtilizadorProgramaAluno"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_TipoUtilizadorProgramaAluno", value)
		End Set
	End Property

	'Serviços
	Public Shared Property TipoUtilizadorProgramaServicos() As Boolean
		Get
			' Last of the user-type flags, also False by default.
			If getSessionGet("current_Session_TipoUtilizadorProgramaServicos") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_TipoUtilizadorProgramaServicos"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_TipoUtilizadorProgramaServicos", value)
		End Set
	End Property

	''' <summary>
	''' Qd utilizador for um professor guarda o ID do docente que está log no programa
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property UtilizadorProgramaPKProfessor() As Integer
		Get
			' Teacher key of the logged-in user. It reads 0 both when never set and when set to 0,
			' so there is no separate value meaning no teacher.
			If getSessionGet("current_Session_UtilizadorProgramaPKProfessor") Is Nothing Then
				Return Nothing
			Else
				Return Convert.ToInt32(getSessionGet("current_Session_UtilizadorProgramaPKProfessor"))
			End If
		End Get
		Set(value As Integer)
			setSessionGet("current_Session_UtilizadorProgramaPKProfessor", value)
		End Set
	End Property

	''' <summary>
	''' Nome do tipo de utiliz do Utiliz que fez Login
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property NomeTipoUtilizadorPrograma() As String
		Get
			' Name of the user's type, kept apart from the Boolean type flags. Changing a flag
			' does not update this text.
			If getSessionGet("current_Session_NomeTipoUtilizadorPrograma") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_NomeTipoUtilizadorPrograma"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_NomeTipoUtilizadorPrograma", value)
		End Set
	End Property

	''' <summary>
	''' o Tipo campo da tabela de TiposUtilizadorPrograma
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property TipoTipoUtilizadorPrograma() As String
		Get
			' Text from the type table, returned as "" when unset.
			If getSessionGet("current_Session_TipoTipoUtilizadorPrograma") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_TipoTipoUtilizadorPrograma"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_TipoTipoUtilizadorPrograma", value)
		End Set
	End Property

    ''' <summary>
    ''' var que armazena EMAIL smtp
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property EmailSMTP() As String
        Get
            ' SMTP server name, "" until set. A mail-sending caller needs to check it before use.
            If getSessionGet("current_Session_EmailSMTP") Is Nothing Then
                Return ""
            Else
                Return Convert.ToString(getSessionGet("current_Session_EmailSMTP"))
            End If
        End Get
        Set(value As String)
            setSessionGet("current_Session_EmailSMTP", value)
        End Set
    End Property

	Public Shared Property EmailLoginSMTP() As String
		Get
			' SMTP login, returned as "" when absent.
			If getSessionGet("current_Session_EmailLoginSMTP") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EmailLoginSMTP"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EmailLoginSMTP", value)
		End Set
	End Property

	Public Shared Property EmailEnableSSL() As Boolean
		Get
			' Defaults to False, so a session without this entry reports SSL as off.
			If getSessionGet("current_Session_EmailEnableSSL") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EmailEnableSSL"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EmailEnableSSL", value)
		End Set
	End Property

	Public Shared Property EmailPasswSMTP() As String
		Get
			' Kept in session state as a plain String, which is returned as "" when unset.
			If getSessionGet("current_Session_EmailPasswSMTP") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_EmailPasswSMTP"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_EmailPasswSMTP", value)
		End Set
	End Property

    Public Shared Property EmailPorta() As String
        Get
            ' The port is a String, not an Integer, so code needing a number must parse it. The
            ' unset value "" fails Integer.Parse with FormatException.
            If getSessionGet("current_Session_EmailPorta") Is Nothing Then
                Return ""
            Else
                Return Convert.ToString(getSessionGet("current_Session_EmailPorta"))
            End If
        End Get
        Set(value As String)
            setSessionGet("current_Session_EmailPorta", value)
        End Set
    End Property


	''' <summary>
	''' Variavel que indica se a AE com DT usada no SIGE, pode apagar faltas de disciplinas não sujeitas a avaliação, caso o número de faltas registado nos sumários for inferior ao registado nas disciplinas, ficarão já com faltas de assiduidade, e neste caso pode ser necessário apagar as faltas nessas disciplinas em módulo próprio, para que na emissão de pautas de avaliação sumativa não sejam emitidas as faltas de assiduidade.
	''' O valor gravado na Tabela de Escola, Git_PodeApagarFaltasDiscMate
	''' </summary>
	Public Shared Property ConfigDTPodeApagarFaltasDiscMate() As Boolean
		Get
			' Defaults to False, so deleting these absences is not permitted until the flag is set
			' to True.
			If getSessionGet("current_Session_ConfigDTPodeApagarFaltasDiscMate") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_ConfigDTPodeApagarFaltasDiscMate"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_ConfigDTPodeApagarFaltasDiscMate", value)
		End Set
	End Property


    Public Shared Property TotalAulasFaltasPorPeriodo() As Boolean
        Get
            ' Defaults to False. It has its own key, so it does not follow
            ' ConfigTotalFaltasPorAnoLectivo.
            If getSessionGet("current_Session_TotalAulasFaltasPorPeriodo") Is Nothing Then
                Return False
            Else
                Return Convert.ToBoolean(getSessionGet("current_Session_TotalAulasFaltasPorPeriodo"))
            End If
        End Get
        Set(value As Boolean)
            setSessionGet("current_Session_TotalAulasFaltasPorPeriodo", value)
        End Set
    End Property

	Public Shared Property EscolaUsaProgramaSige2() As Boolean
		Get
			' False when absent. It is independent of EscolaUsaProgramaSige3 in the region below.
			If getSessionGet("current_Session_EscolaUsaProgramaSige2") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaUsaProgramaSige2"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaUsaProgramaSige2", value)
		End Set
	End Property

#Region "Fundo Social Europeu"

	''' <summary>
	''' Variavel que indica se usa programa Sige3.
	''' </summary>
	''' <remarks></remarks>
	Public Shared Property EscolaUsaProgramaSige3() As Boolean
		Get
			' Defaults to False. Setting it has no effect on EscolaUsaProgramaSige2.
			If getSessionGet("current_Session_EscolaUsaProgramaSige3") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaUsaProgramaSige3"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaUsaProgramaSige3", value)
		End Set
	End Property

	''' <summary>
	''' Variavel indica se usa WinGA.
	''' </summary>
	''' <remarks></remarks>
	Public Shared Property EscolaUsaWinGA() As Boolean
		Get
			' Has a key of its own, distinct from EscolaUsaProgramaWinGA above. The two properties
			' can hold different values.
			If getSessionGet("current_Session_EscolaUsaWinGA") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaUsaWinGA"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaUsaWinGA", value)
		End Set
	End Property

	''' <summary>
	''' Variavel que indica se a escola tem pessoal pública (não está a ser usada).
	''' </summary>
	''' <remarks></remarks>
	Public Shared Property EscolaUsaPessoalPublico() As Boolean
		Get
			' False until set, like the private-staff flag that follows.
			If getSessionGet("current_Session_EscolaUsaPessoalPublico") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaUsaPessoalPublico"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaUsaPessoalPublico", value)
		End Set
	End Property

	''' <summary>
	''' Variavel que indica se a escola tem pessoal privada.
	''' </summary>
	''' <remarks></remarks>
	Public Shared Property EscolaUsaPessoalPrivado() As Boolean
		Get
			' Independent of EscolaUsaPessoalPublico. Both can be False or both True.
			If getSessionGet("current_Session_EscolaUsaPessoalPrivado") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_EscolaUsaPessoalPrivado"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_EscolaUsaPessoalPrivado", value)
		End Set
	End Property

	''' <summary>
	''' Byte array Fundo convergencia.
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property ImagemFundoSocialEuropeu() As Byte()
		Get
			' Returns Nothing when unset, so a caller that renders the image must check before
			' reading Length. CType raises InvalidCastException if anything other than a Byte
			' array is stored under the key.
			If getSessionGet("current_Session_ImagemFundoSocialEuropeu") Is Nothing Then
				Return Nothing
			Else
				Return CType(getSessionGet("current_Session_ImagemFundoSocialEuropeu"), Byte())
			End If
		End Get
		Set(ByVal value As Byte())
			' Stores whatever array is passed, including Nothing, which makes the getter return
			' Nothing again.
			setSessionGet("current_Session_ImagemFundoSocialEuropeu", value)
		End Set
	End Property

	''' <summary>
	''' Url do Webservice do SIGE3.
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Property Sige3WebServiceURL() As String
		Get
			' Reads "" when unset, so any caller building a web-service request from it must check
			' first.
			If getSessionGet("current_Session_Sige3WebServiceURL") Is Nothing Then
				Return ""
			Else
				Return Convert.ToString(getSessionGet("current_Session_Sige3WebServiceURL"))
			End If
		End Get
		Set(value As String)
			setSessionGet("current_Session_Sige3WebServiceURL", value)
		End Set
	End Property

#End Region

	''' <summary>
	''' Indica se a Escola altera a Número Requerente na Matrícula, e Transferência dos Alunos de acordo com a ordem alfabética em que se encontram dentro da Turma Inicial (definida para a Matrícula/Transferência, Processo de Avaliação, Simulação, ...).  
	''' </summary>
	''' <remarks></remarks>
	Public Shared Property UsaNumeracao() As Boolean
		Get
			' Defaults to False, so renumbering stays off until the flag is set to True.
			If getSessionGet("current_Session_UsaNumeracao") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_UsaNumeracao"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_UsaNumeracao", value)
		End Set
	End Property

	''' <summary>
	''' Indica Ordenação alfabética.
	''' </summary>
	''' <remarks></remarks>
	Public Shared Property UsaOrdenacaoAlfabetica() As Boolean
		Get
			' False when absent. It is set independently of UsaNumeracao.
			If getSessionGet("current_Session_UsaOrdenacaoAlfabetica") Is Nothing Then
				Return False
			Else
				Return Convert.ToBoolean(getSessionGet("current_Session_UsaOrdenacaoAlfabetica"))
			End If
		End Get
		Set(value As Boolean)
			setSessionGet("current_Session_UsaOrdenacaoAlfabetica", value)
		End Set
	End Property

    Public Shared Property SumariosPorDisciplina() As Boolean
        Get
            ' Last flag in the class, False by default. Like the others, it is read back only in
            ' the session that set it.
            If getSessionGet("current_Session_SumariosPorDisciplina") Is Nothing Then
                Return False
            Else
                Return Convert.ToBoolean(getSessionGet("current_Session_SumariosPorDisciplina"))
            End If
        End Get
        Set(value As Boolean)
            setSessionGet("current_Session_SumariosPorDisciplina", value)
        End Set
    End Property

End Class
