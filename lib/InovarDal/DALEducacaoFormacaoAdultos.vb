' The EFA database's classes, generated from the tables by SubSonic in the original: the columns the
' program uses; ActiveRecord does the work from the properties.
Imports SubSonic

Namespace InovarDal.DALEducacaoFormacaoAdultos

    ''' <summary>
    ''' Hands the column names it gets, in order, straight to a new SubSonic.Select and adds
    ''' nothing. The DB class in DALIDENT has the same body, so either one builds an identical
    ''' Select.
    ''' </summary>
    Public Class DB
        Public Shared Function [Select](ParamArray columns As String()) As SubSonic.Select
            Return New SubSonic.Select(columns)
        End Function
    End Class

    ''' <summary>
    ''' Columns exposes only Pk_Turma and Fk_Escola as constants, so those are the two Turma columns
    ''' a query can name through this class. The other columns are reachable only as properties.
    ''' </summary>
    Public Class Turma
        Inherits ActiveRecord(Of Turma)
        ''' <summary>
        ''' Schema ties the class to the Turma table of the EFA database with Pk_Turma as key
        ''' column. It is declared first among the shared fields.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "Turma", "Pk_Turma")
        ''' <summary>
        ''' The empty constructor gives a blank record. The other two pass a key, or a column name
        ''' and value such as Columns.Fk_Escola, on to ActiveRecord.
        ''' </summary>
        Public Sub New() : End Sub
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Sub New(columnName As String, value As Object)
            MyBase.New(columnName, value)
        End Sub
        Public Class Columns
            Public Const Pk_Turma = "Pk_Turma", Fk_Escola = "Fk_Escola"
        End Class
        Public Property Pk_Turma As Integer
        Public Property Nome As String
        Public Property Designacao As String
        ''' <summary>
        ''' Inicio and Fim have no HasValue flag, unlike Matricula.Inicio, so a date that was never
        ''' assigned reads as Date.MinValue with nothing to tell it apart.
        ''' </summary>
        Public Property Inicio As Date
        Public Property Fim As Date
        Public Property Financiamento As Boolean
        Public Property Fk_ProfessorDirectorTurma As Integer
        Public Property Fk_Curso As Integer
        Public Property Fk_Escola As Integer
        Public Property LinguaEstrangeira As String
        Public Property CodigoReferenciaUFCD As Integer
        Public Property Cod_Misi As Integer
        Public Property Termo As Boolean
        Public Property Consulta As Boolean
        Public Property FCT As Boolean
        Public Property ExportaMisi As Boolean
        Public Property AgrupamentoTurmas As Boolean
        Public Property IDTurmaExportar As Integer
    End Class

    ''' <summary>
    ''' The collection names itself as ActiveList's second type argument, the pattern every
    ''' Collection class in this namespace follows.
    ''' </summary>
    Public Class TurmaCollection : Inherits ActiveList(Of Turma, TurmaCollection) : End Class

    ''' <summary>
    ''' Only the key constructor is declared, so VB gives Curso no parameterless one, and a Curso
    ''' object is always built from a key value.
    ''' </summary>
    Public Class Curso
        Inherits ActiveRecord(Of Curso)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "Curso", "Pk_Curso")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Property Designacao As String
        Public Property Profissional As Boolean
        Public Property Niveis As String
    End Class

    ''' <summary>
    ''' Matricula is built only from a key. Its four optional values keep a HasValue flag beside the
    ''' field because Date and Integer cannot hold Nothing themselves.
    ''' </summary>
    Public Class Matricula
        Inherits ActiveRecord(Of Matricula)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "Matricula", "Pk_Matricula")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Property Pk_Matricula As Integer
        Public Property Fk_Aluno As Integer
        Public Property Fk_Turma As Integer
        Public Property Data As Date
        Public Property Fk_Situacao As Integer
        Public Property TemComputador As Boolean
        Public Property TemInternet As Boolean
        Public Property AlunoComNEE As Boolean
        Public Property TipoContratoME As Integer
        Public Property TrabEstudante As Boolean
        Public Property EncaminhadoOrganismoEstatal As Boolean
        Public Property EncaminhadoEncEdu As Boolean
        Public Property CapitacaoAgregadoFamiliar As Double
        Public Property PercursoAluno As String
        Public Property ExportarMISI As Boolean
        Public Property InformacoesComInteresse As String
        ''' <summary>
        ''' The flag starts False and only the DataSituacao setter turns it True. Nothing in the
        ''' class turns it back, so assigning even Date.MinValue marks the date as set. A caller can
        ''' clear the flag by setting it to False, which leaves the old date in the field.
        ''' </summary>
        Public Property DataSituacaoHasValue As Boolean
        Private _DataSituacao As Date
        Public Property DataSituacao As Date
            Get
                Return _DataSituacao
            End Get
            Set(value As Date)
                _DataSituacao = value : DataSituacaoHasValue = True
            End Set
        End Property
        ''' <summary>
        ''' This uses the same pattern as DataSituacao. Fk_EncarregadoEduc reads 0 while unset, and
        ''' an explicitly assigned 0 still reports as set, so the flag, not the value, tells the two
        ''' apart.
        ''' </summary>
        Public Property Fk_EncarregadoEducHasValue As Boolean
        Private _Fk_EncarregadoEduc As Integer
        Public Property Fk_EncarregadoEduc As Integer
            Get
                Return _Fk_EncarregadoEduc
            End Get
            Set(value As Integer)
                _Fk_EncarregadoEduc = value : Fk_EncarregadoEducHasValue = True
            End Set
        End Property
        ''' <summary>
        ''' Inicio and Validade follow the same pattern. The four flags are independent, so any mix
        ''' of set and unset values is possible.
        ''' </summary>
        Public Property InicioHasValue As Boolean
        Private _Inicio As Date
        Public Property Inicio As Date
            Get
                Return _Inicio
            End Get
            Set(value As Date)
                _Inicio = value : InicioHasValue = True
            End Set
        End Property
        Public Property ValidadeHasValue As Boolean
        Private _Validade As Date
        Public Property Validade As Date
            Get
                Return _Validade
            End Get
            Set(value As Date)
                _Validade = value : ValidadeHasValue = True
            End Set
        End Property
    End Class

    Public Class Modulo
        Inherits ActiveRecord(Of Modulo)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "Modulo", "Pk_Modulo")
        ''' <summary>
        ''' These handles come from Schema.GetColumn while the class initialises. VB runs shared
        ''' initialisers in declaration order, so Schema must stay above these lines or GetColumn
        ''' would be called on Nothing.
        ''' </summary>
        Public Shared ReadOnly Pk_ModuloColumn As TableSchema.TableColumn = Schema.GetColumn("Pk_Modulo")
        Public Shared ReadOnly Fk_DisciplinaColumn As TableSchema.TableColumn = Schema.GetColumn("Fk_Disciplina")
        Public Sub New() : End Sub
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Property Pk_Modulo As Integer
        Public Property Fk_Disciplina As Integer
        Public Property Designacao As String
        Public Property CodigoDesignativo As String
    End Class

    Public Class ModuloCollection : Inherits ActiveList(Of Modulo, ModuloCollection) : End Class

    ''' <summary>
    ''' Disciplina offers only the key constructor. It has handles for its key and for Designacao,
    ''' the only column it also exposes as a property.
    ''' </summary>
    Public Class Disciplina
        Inherits ActiveRecord(Of Disciplina)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "Disciplina", "Pk_Disciplina")
        ''' <summary>
        ''' The order rule from Modulo applies here too: both handles read Schema, so they must stay
        ''' below it.
        ''' </summary>
        Public Shared ReadOnly Pk_DisciplinaColumn As TableSchema.TableColumn = Schema.GetColumn("Pk_Disciplina")
        Public Shared ReadOnly DesignacaoColumn As TableSchema.TableColumn = Schema.GetColumn("Designacao")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Property Designacao As String
    End Class

    ''' <summary>
    ''' ModuloTurma and ModuloUfcdTurma are parallel. LinhaMatricula and ProfessorModulo name
    ''' Fk_ModuloTurma in Columns, while LinhaMatriculaUfcd and ProfessorUfcd name
    ''' Fk_ModuloUfcdTurma, so a change to one side's links has a twin on the other side.
    ''' </summary>
    Public Class ModuloTurma
        Inherits ActiveRecord(Of ModuloTurma)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "ModuloTurma", "Pk_ModuloTurma")
        ''' <summary>
        ''' This handle reads Schema, so, as in Modulo, it must stay declared after it.
        ''' </summary>
        Public Shared ReadOnly Fk_ModuloColumn As TableSchema.TableColumn = Schema.GetColumn("Fk_Modulo")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        ''' <summary>
        ''' Fk_Turma can be filtered on by name but has no property, so a loaded ModuloTurma does
        ''' not expose it. Only Fk_Modulo is readable.
        ''' </summary>
        Public Class Columns
            Public Const Fk_Turma = "Fk_Turma"
        End Class
        Public Property Fk_Modulo As Integer
    End Class

    ''' <summary>
    ''' This class can only be loaded by key, and only Fk_Modulo is readable. Unlike ModuloTurma, it
    ''' has neither a column handle nor a Columns class.
    ''' </summary>
    Public Class ModuloUfcdTurma
        Inherits ActiveRecord(Of ModuloUfcdTurma)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "ModuloUfcdTurma", "Pk_ModuloUfcdTurma")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Property Fk_Modulo As Integer
    End Class

    ''' <summary>
    ''' Having both a blank and a key constructor, a settings row can be created as well as loaded.
    ''' Its flags and year numbers are plain properties with no HasValue tracking.
    ''' </summary>
    Public Class ConfiguracaoDiversos
        Inherits ActiveRecord(Of ConfiguracaoDiversos)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "ConfiguracaoDiversos", "Pk_ConfiguracaoDiversos")
        Public Sub New() : End Sub
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Property OrdenacaoAlfabetica As Boolean
        Public Property NumOrdemTurma As Boolean
        Public Property AnoLectivoActivo As Integer
        Public Property AnoLectivo As Integer
        Public Property SumariosPorArea As Boolean
    End Class

    ''' <summary>
    ''' Sumario has only the blank constructor, so existing rows cannot be loaded by key through
    ''' this class. Columns gives the names to filter them on.
    ''' </summary>
    Public Class Sumario
        Inherits ActiveRecord(Of Sumario)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "Sumario", "Pk_Sumario")
        Public Sub New() : End Sub
        ''' <summary>
        ''' Fk_Modulo and TipoModulo are filter names with no property, so a loaded Sumario does not
        ''' expose them. Data, HoraInicio and HoraFim are both filter names and properties.
        ''' </summary>
        Public Class Columns
            Public Const Fk_Modulo = "Fk_Modulo", TipoModulo = "TipoModulo", Data = "Data",
                HoraInicio = "HoraInicio", HoraFim = "HoraFim"
        End Class
        Public Property Pk_Sumario As Integer
        Public Property Data As Date
        ''' <summary>
        ''' Start and end times are held as text, so ordering or subtracting them needs parsing
        ''' first.
        ''' </summary>
        Public Property HoraInicio As String
        Public Property HoraFim As String
    End Class

    Public Class SumarioCollection : Inherits ActiveList(Of Sumario, SumarioCollection) : End Class

    ''' <summary>
    ''' Like Sumario, Ausencia has only the blank constructor. Columns.Fk_Sumario and
    ''' Columns.Recuperada have no property, so they can only narrow a query, not be read back.
    ''' </summary>
    Public Class Ausencia
        Inherits ActiveRecord(Of Ausencia)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "Ausencia", "Pk_Ausencia")
        Public Sub New() : End Sub
        Public Class Columns
            Public Const Fk_Sumario = "Fk_Sumario", Recuperada = "Recuperada", HorasAusencia = "HorasAusencia"
        End Class
        Public Property Pk_Ausencia As Integer
        Public Property Fk_Aluno As Integer
        ''' <summary>
        ''' HorasAusencia is text but also in Columns, so it can be filtered on, while adding hours
        ''' up needs a conversion.
        ''' </summary>
        Public Property HorasAusencia As String
    End Class

    Public Class AusenciaCollection : Inherits ActiveList(Of Ausencia, AusenciaCollection) : End Class

    ''' <summary>
    ''' LinhaMatricula is filtered through Columns.Fk_ModuloTurma, which has no property, and reads
    ''' back only Fk_Matricula and Data.
    ''' </summary>
    Public Class LinhaMatricula
        Inherits ActiveRecord(Of LinhaMatricula)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "LinhaMatricula", "Pk_LinhaMatricula")
        Public Sub New() : End Sub
        Public Class Columns
            Public Const Fk_ModuloTurma = "Fk_ModuloTurma"
        End Class
        Public Property Fk_Matricula As Integer
        ''' <summary>
        ''' Data is a String here while Matricula.Data is a Date, so comparing the two needs a
        ''' conversion.
        ''' </summary>
        Public Property Data As String
    End Class

    Public Class LinhaMatriculaCollection : Inherits ActiveList(Of LinhaMatricula, LinhaMatriculaCollection) : End Class

    ''' <summary>
    ''' This is the twin of LinhaMatricula for the ModuloUfcdTurma side, with the same String Data.
    ''' </summary>
    Public Class LinhaMatriculaUfcd
        Inherits ActiveRecord(Of LinhaMatriculaUfcd)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "LinhaMatriculaUfcd", "Pk_LinhaMatriculaUfcd")
        Public Sub New() : End Sub
        Public Class Columns
            Public Const Fk_ModuloUfcdTurma = "Fk_ModuloUfcdTurma"
        End Class
        Public Property Fk_Matricula As Integer
        Public Property Data As String
    End Class

    Public Class LinhaMatriculaUfcdCollection : Inherits ActiveList(Of LinhaMatriculaUfcd, LinhaMatriculaUfcdCollection) : End Class

    ''' <summary>
    ''' ProfessorModulo and ProfessorUfcd each read back just Fk_Professor and are filtered by their
    ''' own side's module column.
    ''' </summary>
    Public Class ProfessorModulo
        Inherits ActiveRecord(Of ProfessorModulo)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "ProfessorModulo", "Pk_ProfessorModulo")
        Public Sub New() : End Sub
        Public Class Columns
            Public Const Fk_ModuloTurma = "Fk_ModuloTurma"
        End Class
        Public Property Fk_Professor As Integer
    End Class

    Public Class ProfessorModuloCollection : Inherits ActiveList(Of ProfessorModulo, ProfessorModuloCollection) : End Class

    Public Class ProfessorUfcd
        Inherits ActiveRecord(Of ProfessorUfcd)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "ProfessorUfcd", "Pk_ProfessorUfcd")
        Public Sub New() : End Sub
        Public Class Columns
            Public Const Fk_ModuloUfcdTurma = "Fk_ModuloUfcdTurma"
        End Class
        Public Property Fk_Professor As Integer
    End Class

    Public Class ProfessorUfcdCollection : Inherits ActiveList(Of ProfessorUfcd, ProfessorUfcdCollection) : End Class

    ''' <summary>
    ''' Both child classes below carry Fk_EquipaPedagogicaActas as a property and a Columns name, so
    ''' their rows can be selected by this record's Pk_EquipaPedagogicaActas.
    ''' </summary>
    Public Class EquipaPedagogicaActas
        Inherits ActiveRecord(Of EquipaPedagogicaActas)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "EquipaPedagogicaActas", "Pk_EquipaPedagogicaActas")
        Public Sub New() : End Sub
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Property Pk_EquipaPedagogicaActas As Integer
        Public Property Fk_Turma As Integer
        Public Property Fk_Sala As Integer
        Public Property Data As Date
        Public Property Hora As String
        Public Property NumAta As String
        Public Property Fk_Presidente As Integer
        Public Property Fk_Secretario As Integer
        Public Property Acta As String
        Public Property ActaBloqueada As Boolean
    End Class

    Public Class EquipaPedagogicaActasOrdemTrabalhos
        Inherits ActiveRecord(Of EquipaPedagogicaActasOrdemTrabalhos)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "EquipaPedagogicaActasOrdemTrabalhos", "Pk_EquipaPedagogicaActasOrdemTrabalhos")
        Public Sub New() : End Sub
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Class Columns
            ''' <summary>
            ''' This is the filter name for fetching the agenda rows of one EquipaPedagogicaActas
            ''' record.
            ''' </summary>
            Public Const Fk_EquipaPedagogicaActas = "Fk_EquipaPedagogicaActas"
        End Class
        Public Property Pk_EquipaPedagogicaActasOrdemTrabalhos As Integer
        Public Property Fk_EquipaPedagogicaActas As Integer
        Public Property OrdemTrabalhos As String
    End Class

    Public Class EquipaPedagogicaActasOrdemTrabalhosCollection : Inherits ActiveList(Of EquipaPedagogicaActasOrdemTrabalhos, EquipaPedagogicaActasOrdemTrabalhosCollection) : End Class

    Public Class EquipaPedagogicaActasOutrosElementos
        Inherits ActiveRecord(Of EquipaPedagogicaActasOutrosElementos)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "EquipaPedagogicaActasOutrosElementos", "Pk_EquipaPedagogicaActasOutrosElementos")
        Public Sub New() : End Sub
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Class Columns
            Public Const Fk_EquipaPedagogicaActas = "Fk_EquipaPedagogicaActas", Disciplina = "Disciplina",
                Professor = "Professor"
        End Class
        Public Property Pk_EquipaPedagogicaActasOutrosElementos As Integer
        Public Property Fk_EquipaPedagogicaActas As Integer
        ''' <summary>
        ''' Disciplina and Professor are stored as text, not as integer keys like the other Fk_
        ''' columns, and Columns lets queries filter on them.
        ''' </summary>
        Public Property Disciplina As String
        Public Property Professor As String
    End Class

    Public Class EquipaPedagogicaActasOutrosElementosCollection : Inherits ActiveList(Of EquipaPedagogicaActasOutrosElementos, EquipaPedagogicaActasOutrosElementosCollection) : End Class

    ''' <summary>
    ''' A row pairs Fk_Turma and Fk_Disciplina with a CodigoMisi number. Both keys are in Columns,
    ''' so a row can be found by filtering on the two together.
    ''' </summary>
    Public Class LigacaoDisciplinaCodigoMisi
        Inherits ActiveRecord(Of LigacaoDisciplinaCodigoMisi)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "LigacaoDisciplinaCodigoMisi", "Pk_LigacaoDisciplinaCodigoMisi")
        Public Sub New() : End Sub
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Class Columns
            Public Const Fk_Turma = "Fk_Turma", Fk_Disciplina = "Fk_Disciplina"
        End Class
        Public Property Pk_LigacaoDisciplinaCodigoMisi As Integer
        Public Property Fk_Turma As Integer
        Public Property Fk_Disciplina As Integer
        Public Property CodigoMisi As Integer
    End Class

    ''' <summary>
    ''' With no Columns class, the three Fk_ fields cannot be named by constant in a query.
    ''' CargaHoraria is a Double, so it can carry fractional amounts.
    ''' </summary>
    Public Class CargaHorariaProfessor
        Inherits ActiveRecord(Of CargaHorariaProfessor)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "CargaHorariaProfessor", "Pk_CargaHorariaProfessor")
        Public Sub New() : End Sub
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Property Pk_CargaHorariaProfessor As Integer
        Public Property Fk_Professor As Integer
        Public Property Fk_Turma As Integer
        Public Property Fk_Disciplina As Integer
        Public Property CargaHoraria As Double
    End Class

    Public Class SumarioCargo
        Inherits ActiveRecord(Of SumarioCargo)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "SumarioCargo", "Pk_SumarioCargo")
        Public Sub New() : End Sub
        Public Property Pk_SumarioCargo As Integer
        Public Property Fk_Professor As Integer
        Public Property Fk_Turma As Integer
        Public Property Data As Date
        Public Property HoraInicio As String
        Public Property HoraFim As String
        ''' <summary>
        ''' Inside SumarioCargo, the name Sumario means this String property, not the Sumario class,
        ''' so code within this class must qualify the class with its namespace to reach it.
        ''' </summary>
        Public Property Sumario As String
    End Class

    ''' <summary>
    ''' ContratosEFA has only the blank constructor. Each row carries Fk_Matricula with Clausula,
    ''' Titulo and Descricao as text, and without a Columns class none of them is named for
    ''' filtering.
    ''' </summary>
    Public Class ContratosEFA
        Inherits ActiveRecord(Of ContratosEFA)
        Public Shared ReadOnly Schema As New TableSchema.Table("EFA", "ContratosEFA", "Pk_ContratosEFA")
        Public Sub New() : End Sub
        Public Property Pk_ContratosEFA As Integer
        Public Property Fk_Matricula As Integer
        Public Property Clausula As String
        Public Property Titulo As String
        Public Property Descricao As String
    End Class

End Namespace
