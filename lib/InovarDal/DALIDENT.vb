' The IDENT database's classes, generated from the tables by SubSonic in the original: the columns the
' program uses; ActiveRecord does the work from the properties.
Imports SubSonic

Namespace InovarDal.DALIDENT

    ''' <summary>
    ''' This has the same body as the DB class in DALEducacaoFormacaoAdultos, so which of the two is
    ''' called makes no difference to the Select built here.
    ''' </summary>
    Public Class DB
        Public Shared Function [Select](ParamArray columns As String()) As SubSonic.Select
            Return New SubSonic.Select(columns)
        End Function
    End Class

    ''' <summary>
    ''' Table names are kept as constants for tables reached by name. Cae and Dre have no record
    ''' class, only Columns, so a query against them needs Tables.Cae or Tables.Dre plus those
    ''' column names.
    ''' </summary>
    Public Class Tables
        Public Const Dre = "Dre", Cae = "Cae", OrgaoGestao = "OrgaoGestao", Sae = "Sae"
    End Class

    ''' <summary>
    ''' Escola loads only by key. CodigoEscola, NomeEscola, LocalidadeImpressao, the two Sexo
    ''' fields, Fk_EscolaMISI, DataPortaria, InicioActividade and Fk_CodigoPostal are properties
    ''' without a Columns entry, so they can be read but not named by constant.
    ''' </summary>
    Public Class Escola
        Inherits ActiveRecord(Of Escola)
        Public Shared ReadOnly Schema As New TableSchema.Table("IDENT", "Escola", "Pk_Escola")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Class Columns
            ''' <summary>
            ''' Every name listed here also has a property, so these columns can be both filtered on
            ''' and read back.
            ''' </summary>
            Public Const CodCliente = "CodCliente", PortariaEscola = "PortariaEscola", ObsPortaria = "ObsPortaria",
                Fk_Cae = "Fk_Cae", Fk_Dre = "Fk_Dre", NomeImpressao = "NomeImpressao", Morada = "Morada",
                Telefone = "Telefone", Telemovel = "Telemovel", Fax = "Fax", Email = "Email",
                Fk_Distrito = "Fk_Distrito", Fk_Concelho = "Fk_Concelho", Fk_Freguesia = "Fk_Freguesia",
                Fk_OrgaoGestao = "Fk_OrgaoGestao", NomeOrgaoGestao = "NomeOrgaoGestao",
                Fk_ServicosAdm = "Fk_ServicosAdm", NomeServicosAdm = "NomeServicosAdm", Nif = "Nif", Nib = "Nib",
                NumAlvara = "NumAlvara"
        End Class
        Public Property Pk_Escola As Integer
        Public Property CodigoEscola As String
        Public Property NomeEscola As String
        Public Property NomeImpressao As String
        Public Property LocalidadeImpressao As String
        Public Property PortariaEscola As String
        Public Property ObsPortaria As String
        Public Property CodCliente As String
        Public Property Fk_Cae As Integer
        Public Property Fk_Dre As Integer
        Public Property Morada As String
        Public Property Telefone As String
        Public Property Telemovel As String
        Public Property Fax As String
        Public Property Email As String
        Public Property Fk_OrgaoGestao As Integer
        Public Property NomeOrgaoGestao As String
        Public Property SexoOrgaoGestao As String
        Public Property Fk_ServicosAdm As Integer
        Public Property NomeServicosAdm As String
        Public Property SexoServicosAdm As String
        ''' <summary>
        ''' Nif and Nib are text here, whereas IdentAluno.NFiscal is an Integer. Comparing the two
        ''' needs a conversion, and leading zeros survive only in the String form.
        ''' </summary>
        Public Property Nif As String
        Public Property Nib As String
        Public Property NumAlvara As String
        ''' <summary>
        ''' The flag starts False and only the setter below sets it True. The same pattern repeats
        ''' for DataPortaria, InicioActividade, Fk_CodigoPostal, Fk_Distrito, Fk_Concelho and
        ''' Fk_Freguesia, each with its own independent flag.
        ''' </summary>
        Public Property Fk_EscolaMISIHasValue As Boolean
        Private _Fk_EscolaMISI As Integer
        Public Property Fk_EscolaMISI As Integer
            Get
                Return _Fk_EscolaMISI
            End Get
            Set(value As Integer)
                _Fk_EscolaMISI = value : Fk_EscolaMISIHasValue = True
            End Set
        End Property
        ''' <summary>
        ''' While this flag is False the property reads Date.MinValue, so test the flag, not the
        ''' date, to know whether a date was ever assigned.
        ''' </summary>
        Public Property DataPortariaHasValue As Boolean
        Private _DataPortaria As Date
        Public Property DataPortaria As Date
            Get
                Return _DataPortaria
            End Get
            Set(value As Date)
                _DataPortaria = value : DataPortariaHasValue = True
            End Set
        End Property
        Public Property InicioActividadeHasValue As Boolean
        Private _InicioActividade As Date
        Public Property InicioActividade As Date
            Get
                Return _InicioActividade
            End Get
            Set(value As Date)
                _InicioActividade = value : InicioActividadeHasValue = True
            End Set
        End Property
        Public Property Fk_CodigoPostalHasValue As Boolean
        Private _Fk_CodigoPostal As Integer
        Public Property Fk_CodigoPostal As Integer
            Get
                Return _Fk_CodigoPostal
            End Get
            Set(value As Integer)
                _Fk_CodigoPostal = value : Fk_CodigoPostalHasValue = True
            End Set
        End Property
        ''' <summary>
        ''' Fk_Distrito, Fk_Concelho and Fk_Freguesia are also in Columns. They can be filtered on
        ''' by name, and their flags still tell an unset 0 from an assigned one.
        ''' </summary>
        Public Property Fk_DistritoHasValue As Boolean
        Private _Fk_Distrito As Integer
        Public Property Fk_Distrito As Integer
            Get
                Return _Fk_Distrito
            End Get
            Set(value As Integer)
                _Fk_Distrito = value : Fk_DistritoHasValue = True
            End Set
        End Property
        Public Property Fk_ConcelhoHasValue As Boolean
        Private _Fk_Concelho As Integer
        Public Property Fk_Concelho As Integer
            Get
                Return _Fk_Concelho
            End Get
            Set(value As Integer)
                _Fk_Concelho = value : Fk_ConcelhoHasValue = True
            End Set
        End Property
        Public Property Fk_FreguesiaHasValue As Boolean
        Private _Fk_Freguesia As Integer
        Public Property Fk_Freguesia As Integer
            Get
                Return _Fk_Freguesia
            End Get
            Set(value As Integer)
                _Fk_Freguesia = value : Fk_FreguesiaHasValue = True
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A record is either blank or looked up by a column and value, for example
    ''' New(Columns.Pk_EscolaAgrupamento, id). Activa is a Columns name with no property, so it can
    ''' narrow a query but cannot be read from a loaded record.
    ''' </summary>
    Public Class EscolasAgrupamento
        Inherits ActiveRecord(Of EscolasAgrupamento)
        Public Shared ReadOnly Schema As New TableSchema.Table("IDENT", "EscolasAgrupamento", "Pk_EscolaAgrupamento")
        Public Sub New() : End Sub
        Public Sub New(columnName As String, value As Object)
            MyBase.New(columnName, value)
        End Sub
        Public Class Columns
            Public Const Pk_EscolaAgrupamento = "Pk_EscolaAgrupamento", Activa = "Activa"
        End Class
        Public Property Pk_EscolaAgrupamento As Integer
        Public Property NomeEscola As String
    End Class

    Public Class EscolasAgrupamentoCollection : Inherits ActiveList(Of EscolasAgrupamento, EscolasAgrupamentoCollection) : End Class

    ''' <summary>
    ''' IdentAluno has all three constructors. API.ListarCaminhoFicheiro reads NumeroProcesso, Nome
    ''' and Nascimento of this table by plain SQL instead of through this class, and there a DBNull
    ''' Nascimento becomes an empty field. Here Nascimento has no HasValue flag.
    ''' </summary>
    Public Class IdentAluno
        Inherits ActiveRecord(Of IdentAluno)
        Public Shared ReadOnly Schema As New TableSchema.Table("IDENT", "IdentAluno", "Pk_IdentAluno")
        Public Sub New() : End Sub
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Sub New(columnName As String, value As Object)
            MyBase.New(columnName, value)
        End Sub
        ''' <summary>
        ''' Columns mixes names with plain properties, such as Nome, Residencia and Nib, with
        ''' flagged ones. NArquivoMorto has no property at all, so it can only be filtered on.
        ''' </summary>
        Public Class Columns
            Public Const Nome = "Nome", OutroDocIdent = "OutroDocIdent", NumSigo = "NumSigo",
                Residencia = "Residencia", NFiscal = "NFiscal", Nib = "Nib", SubsidioEntidade = "SubsidioEntidade",
                SubsidioNumero = "SubsidioNumero", Id_NaturalidadePais = "Id_NaturalidadePais",
                Id_Nacionalidade = "Id_Nacionalidade", NElementosAgregado = "NElementosAgregado",
                Codigo_Transporte = "Codigo_Transporte", Tempo_Percurso = "Tempo_Percurso",
                Id_Servico_Social = "Id_Servico_Social", N_Benef = "N_Benef", NArquivoMorto = "NArquivoMorto"
        End Class
        Public Property Pk_IdentAluno As Integer
        Public Property Fk_Escola As Integer
        Public Property NumeroProcesso As Integer
        Public Property Nome As String
        Public Property Sexo As String
        Public Property Nascimento As Date
        Public Property Residencia As String
        Public Property TELEFONE1 As String
        Public Property Telemovel As String
        Public Property Fax As String
        Public Property Email As String
        Public Property Id_TipoDocIdent As Integer
        Public Property OutroDocIdent As String
        ''' <summary>
        ''' Bi is an Integer without a flag, unlike NFiscal, so an unset Bi and a Bi of 0 look the
        ''' same.
        ''' </summary>
        Public Property Bi As Integer
        Public Property Cedula As String
        Public Property Passaporte As String
        Public Property ValidadeDocIdent As Date
        Public Property Nib As String
        Public Property SubsidioNumero As String
        Public Property Tempo_Percurso As Integer
        Public Property N_Benef As String
        Public Property NumSigo As String
        Public Property Pai As String
        Public Property Mae As String
        ''' <summary>
        ''' Each Integer from Id_Naturalidade to Id_Servico_Social, ten in all, keeps the same flag
        ''' pattern as Escola. The value reads 0 until its setter runs, and only that setter turns
        ''' its own flag True.
        ''' </summary>
        Public Property Id_NaturalidadeHasValue As Boolean
        Private _Id_Naturalidade As Integer
        Public Property Id_Naturalidade As Integer
            Get
                Return _Id_Naturalidade
            End Get
            Set(value As Integer)
                _Id_Naturalidade = value : Id_NaturalidadeHasValue = True
            End Set
        End Property
        Public Property Id_NaturalidadePaisHasValue As Boolean
        Private _Id_NaturalidadePais As Integer
        Public Property Id_NaturalidadePais As Integer
            Get
                Return _Id_NaturalidadePais
            End Get
            Set(value As Integer)
                _Id_NaturalidadePais = value : Id_NaturalidadePaisHasValue = True
            End Set
        End Property
        Public Property Id_NacionalidadeHasValue As Boolean
        Private _Id_Nacionalidade As Integer
        Public Property Id_Nacionalidade As Integer
            Get
                Return _Id_Nacionalidade
            End Get
            Set(value As Integer)
                _Id_Nacionalidade = value : Id_NacionalidadeHasValue = True
            End Set
        End Property
        Public Property Id_Freguesia_ResidenciaHasValue As Boolean
        Private _Id_Freguesia_Residencia As Integer
        Public Property Id_Freguesia_Residencia As Integer
            Get
                Return _Id_Freguesia_Residencia
            End Get
            Set(value As Integer)
                _Id_Freguesia_Residencia = value : Id_Freguesia_ResidenciaHasValue = True
            End Set
        End Property
        Public Property Id_Codigo_PostalHasValue As Boolean
        Private _Id_Codigo_Postal As Integer
        Public Property Id_Codigo_Postal As Integer
            Get
                Return _Id_Codigo_Postal
            End Get
            Set(value As Integer)
                _Id_Codigo_Postal = value : Id_Codigo_PostalHasValue = True
            End Set
        End Property
        ''' <summary>
        ''' NFiscal is both in Columns and flagged, so it can be filtered on, and a missing one
        ''' reads 0 with NFiscalHasValue False.
        ''' </summary>
        Public Property NFiscalHasValue As Boolean
        Private _NFiscal As Integer
        Public Property NFiscal As Integer
            Get
                Return _NFiscal
            End Get
            Set(value As Integer)
                _NFiscal = value : NFiscalHasValue = True
            End Set
        End Property
        Public Property SubsidioEntidadeHasValue As Boolean
        Private _SubsidioEntidade As Integer
        Public Property SubsidioEntidade As Integer
            Get
                Return _SubsidioEntidade
            End Get
            Set(value As Integer)
                _SubsidioEntidade = value : SubsidioEntidadeHasValue = True
            End Set
        End Property
        Public Property NElementosAgregadoHasValue As Boolean
        Private _NElementosAgregado As Integer
        Public Property NElementosAgregado As Integer
            Get
                Return _NElementosAgregado
            End Get
            Set(value As Integer)
                _NElementosAgregado = value : NElementosAgregadoHasValue = True
            End Set
        End Property
        Public Property Codigo_TransporteHasValue As Boolean
        Private _Codigo_Transporte As Integer
        Public Property Codigo_Transporte As Integer
            Get
                Return _Codigo_Transporte
            End Get
            Set(value As Integer)
                _Codigo_Transporte = value : Codigo_TransporteHasValue = True
            End Set
        End Property
        Public Property Id_Servico_SocialHasValue As Boolean
        Private _Id_Servico_Social As Integer
        Public Property Id_Servico_Social As Integer
            Get
                Return _Id_Servico_Social
            End Get
            Set(value As Integer)
                _Id_Servico_Social = value : Id_Servico_SocialHasValue = True
            End Set
        End Property
    End Class

    Public Class IdentAlunoCollection : Inherits ActiveList(Of IdentAluno, IdentAlunoCollection) : End Class

    ''' <summary>
    ''' EncarregadoEducacao is key-only and exposes Nome and an Integer Tipo. With no Columns class,
    ''' neither is named by constant for filtering.
    ''' </summary>
    Public Class EncarregadoEducacao
        Inherits ActiveRecord(Of EncarregadoEducacao)
        Public Shared ReadOnly Schema As New TableSchema.Table("IDENT", "EncarregadoEducacao", "Pk_EncarregadoEducacao")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Property Nome As String
        Public Property Tipo As Integer
    End Class

    Public Class Professor
        Inherits ActiveRecord(Of Professor)
        Public Shared ReadOnly Schema As New TableSchema.Table("IDENT", "Professor", "Pk_Professor")
        ''' <summary>
        ''' This handle is declared after Schema for the same initialisation-order reason as in the
        ''' EFA classes.
        ''' </summary>
        Public Shared ReadOnly Pk_ProfessorColumn As TableSchema.TableColumn = Schema.GetColumn("Pk_Professor")
        Public Sub New() : End Sub
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Class Columns
            ''' <summary>
            ''' Apagado has no property, so it filters but cannot be read back. NomeReduzido is
            ''' readable but has no entry here.
            ''' </summary>
            Public Const Pk_Professor = "Pk_Professor", Nome = "Nome", Apagado = "Apagado"
        End Class
        Public Property Pk_Professor As Integer
        Public Property Nome As String
        Public Property NomeReduzido As String
    End Class

    Public Class ProfessorCollection : Inherits ActiveList(Of Professor, ProfessorCollection) : End Class

    ''' <summary>
    ''' OrgaoGestao and Sae share one shape, a key plus Descricao, which matches the Columns of the
    ''' record-less Cae and Dre. The four differ only in table and key column name.
    ''' </summary>
    Public Class OrgaoGestao
        Inherits ActiveRecord(Of OrgaoGestao)
        Public Shared ReadOnly Schema As New TableSchema.Table("IDENT", "OrgaoGestao", "Pk_OrgaoGestao")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Class Columns
            Public Const Pk_OrgaoGestao = "Pk_OrgaoGestao", Descricao = "Descricao"
        End Class
        Public Property Descricao As String
    End Class

    Public Class Sae
        Inherits ActiveRecord(Of Sae)
        Public Shared ReadOnly Schema As New TableSchema.Table("IDENT", "Sae", "Pk_Sae")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Class Columns
            Public Const Pk_Sae = "Pk_Sae", Descricao = "Descricao"
        End Class
        Public Property Descricao As String
    End Class

    Public Class Cae
        Public Class Columns
            Public Const Pk_Cae = "Pk_Cae", Descricao = "Descricao"
        End Class
    End Class

    Public Class Dre
        Public Class Columns
            Public Const Pk_Dre = "Pk_Dre", Descricao = "Descricao"
        End Class
    End Class

    ''' <summary>
    ''' No constructor is declared, so VB supplies a public parameterless one. The class has no
    ''' properties, only Fk_ProfessorColumn, read from Schema and so declared after it, and
    ''' Columns.Fk_Utilizador, which means it offers query pieces but no readable values.
    ''' </summary>
    Public Class LigacaoUtilizadorProfessor
        Inherits ActiveRecord(Of LigacaoUtilizadorProfessor)
        Public Shared ReadOnly Schema As New TableSchema.Table("IDENT", "LigacaoUtilizadorProfessor", "Pk_LigacaoUtilizadorProfessor")
        Public Shared ReadOnly Fk_ProfessorColumn As TableSchema.TableColumn = Schema.GetColumn("Fk_Professor")
        Public Class Columns
            Public Const Fk_Utilizador = "Fk_Utilizador"
        End Class
    End Class

End Namespace
