' The MISI database's classes, generated from the tables by SubSonic in the original: the columns the
' program uses; ActiveRecord does the work from the properties.
Imports SubSonic

Namespace InovarDal.DALMISI

    ''' <summary>
    ''' Table names as constants; the value, not the member name, is the table's name, so
    ''' TipoAbonoFamilium stands for "TipoAbonoFamilia" and T_Codigos_Postai for
    ''' "T_Codigos_Postais".
    ''' </summary>
    Public Class Tables
        Public Const Distritos_Misi = "Distritos_Misi", Nacionalidade_Misi = "Nacionalidade_Misi",
            FormacaoAcademica_Misi = "FormacaoAcademica_Misi", Profissao_Misi = "Profissao_Misi",
            SituacaoEmprego_Misi = "SituacaoEmprego_Misi", TipoAbonoFamilium = "TipoAbonoFamilia",
            TipoTransporte = "TipoTransporte", SistemaSaude = "SistemaSaude", T_Codigos_Postai = "T_Codigos_Postais"
    End Class

    ''' <summary>
    ''' One row of the Concelhos_Misi table; like the other ActiveRecord classes here, it pairs a
    ''' Schema with a key constructor and one property per column the program reads.
    ''' </summary>
    Public Class Concelhos_Misi
        Inherits ActiveRecord(Of Concelhos_Misi)
        ''' <summary>
        ''' The arguments name the database, the table and its key column; the key name matches
        ''' Columns.Pk_ConcelhosMISI.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("MISI", "Concelhos_Misi", "Pk_ConcelhosMISI")
        ''' <summary>
        ''' Hands the key value to ActiveRecord, with the key column the one named in Schema.
        ''' </summary>
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        ''' <summary>
        ''' Column names as constants, for queries that name columns as text.
        ''' </summary>
        Public Class Columns
            Public Const Pk_ConcelhosMISI = "Pk_ConcelhosMISI", Concelho = "Concelho"
        End Class
        Public Property Concelho As String
    End Class

    ''' <summary>
    ''' Same shape as Concelhos_Misi, for Freguesias_Misi; Columns repeats the key and text column
    ''' names.
    ''' </summary>
    Public Class Freguesias_Misi
        Inherits ActiveRecord(Of Freguesias_Misi)
        Public Shared ReadOnly Schema As New TableSchema.Table("MISI", "Freguesias_Misi", "Pk_FreguesiasMISI")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Class Columns
            Public Const Pk_FreguesiasMISI = "Pk_FreguesiasMISI", Freguesia = "Freguesia"
        End Class
        Public Property Freguesia As String
    End Class

    ''' <summary>
    ''' Its table name is also in Tables.Distritos_Misi, so either constant can name it.
    ''' </summary>
    Public Class Distritos_Misi
        Inherits ActiveRecord(Of Distritos_Misi)
        Public Shared ReadOnly Schema As New TableSchema.Table("MISI", "Distritos_Misi", "Pk_DistritosMISI")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Class Columns
            Public Const Pk_DistritosMISI = "Pk_DistritosMISI", Distrito = "Distrito"
        End Class
        Public Property Distrito As String
    End Class

    Public Class Nacionalidade_Misi
        Inherits ActiveRecord(Of Nacionalidade_Misi)
        Public Shared ReadOnly Schema As New TableSchema.Table("MISI", "Nacionalidade_Misi", "Pk_NacionalidadeMISI")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Class Columns
            Public Const Pk_NacionalidadeMISI = "Pk_NacionalidadeMISI", Nacionalidade = "Nacionalidade"
        End Class
        Public Property Nacionalidade As String
    End Class

    ''' <summary>
    ''' From here to T_Codigos_Postai the classes hold only Columns: with no Schema and no
    ''' ActiveRecord base they cannot load a row themselves and serve only to name columns.
    ''' </summary>
    Public Class FormacaoAcademica_Misi
        Public Class Columns
            Public Const Pk_FormacaoAcademicaMISI = "Pk_FormacaoAcademicaMISI",
                FormacaoAcademica = "FormacaoAcademica"
        End Class
    End Class

    Public Class Profissao_Misi
        Public Class Columns
            Public Const Pk_ProfissaoMISI = "Pk_ProfissaoMISI", Profissao = "Profissao"
        End Class
    End Class

    Public Class SituacaoEmprego_Misi
        Public Class Columns
            Public Const Pk_SituacaoEmpregoMISI = "Pk_SituacaoEmpregoMISI", SituacaoEmp = "SituacaoEmp"
        End Class
    End Class

    ''' <summary>
    ''' Only the key column is named here; the same holds for ProfissoesExemplos_Misi.
    ''' </summary>
    Public Class ClasseProfissao_Misi
        Public Class Columns
            Public Const Pk_ClasseProfissaoMISI = "Pk_ClasseProfissaoMISI"
        End Class
    End Class

    Public Class ProfissoesExemplos_Misi
        Public Class Columns
            Public Const Pk_ProfissoesExemplosMISI = "Pk_ProfissoesExemplosMISI"
        End Class
    End Class

    ''' <summary>
    ''' Unlike its neighbours, it names no Pk_ column: CodME and Descricao are its only constants.
    ''' </summary>
    Public Class TipoContratoME_Misi
        Public Class Columns
            Public Const CodME = "CodME", Descricao = "Descricao"
        End Class
    End Class

    Public Class TipoAbonoFamilium
        Public Class Columns
            Public Const Pk_TipoAbonoFamilia = "Pk_TipoAbonoFamilia", Descricao = "Descricao"
        End Class
    End Class

    Public Class TipoTransporte
        Public Class Columns
            Public Const Pk_TipoTransporte = "Pk_TipoTransporte", Designacao = "Designacao"
        End Class
    End Class

    Public Class SistemaSaude
        Public Class Columns
            Public Const Pk_SistemaSaude = "Pk_SistemaSaude", Nome = "Nome"
        End Class
    End Class

    Public Class T_Codigos_Postai
        Public Class Columns
            Public Const Id = "Id", Codigo = "Codigo", CP3 = "CP3", Localidade = "Localidade",
                IDCodigoPostal_Winga = "IDCodigoPostal_Winga"
        End Class
    End Class

    ''' <summary>
    ''' Can be loaded two ways: by its key, or by another column through the second constructor.
    ''' </summary>
    Public Class Cursos_Ufcd
        Inherits ActiveRecord(Of Cursos_Ufcd)
        Public Shared ReadOnly Schema As New TableSchema.Table("MISI", "Cursos_Ufcd", "Pk_CursoUfcd")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        ''' <summary>
        ''' Takes a column name and a value instead of the key; Columns.CodigoUFCD gives one such
        ''' name.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            MyBase.New(columnName, value)
        End Sub
        Public Class Columns
            Public Const CodigoUFCD = "CodigoUFCD"
        End Class
        ''' <summary>
        ''' Same name as the key column in Schema, so the key value is also readable as a property.
        ''' </summary>
        Public Property Pk_CursoUfcd As Integer
        Public Property Ufcd As String
    End Class

    ' Um curso MISI pelo seu código (CursosMISI).
    Public Class CursosMISI
        Inherits ActiveRecord(Of CursosMISI)
        Public Shared ReadOnly Schema As New TableSchema.Table("MISI", "CursosMISI", "CodigoMISI")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        ''' <summary>
        ''' CodigoMISI is both the key column in Schema and this property.
        ''' </summary>
        Public Property CodigoMISI As Integer
        Public Property Descricao As String
    End Class

    Public Class DisciplinasMISI
        Inherits ActiveRecord(Of DisciplinasMISI)
        Public Shared ReadOnly Schema As New TableSchema.Table("MISI", "DisciplinasMISI", "CodDisc")
        ''' <summary>
        ''' Only a parameterless constructor: unlike the classes above, no constructor here takes a
        ''' key.
        ''' </summary>
        Public Sub New() : End Sub
        Public Property CodDisc As Integer
        Public Property Disciplina As String
    End Class

    ''' <summary>
    ''' A list type for DisciplinasMISI rows; ActiveList's second type argument is this class
    ''' itself.
    ''' </summary>
    Public Class DisciplinasMISICollection : Inherits ActiveList(Of DisciplinasMISI, DisciplinasMISICollection) : End Class

    Public Class SituacaoMatricula
        Inherits ActiveRecord(Of SituacaoMatricula)
        ''' <summary>
        ''' Key column Pk_SituacaoMatricula, which the property of the same name also exposes.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("MISI", "SituacaoMatricula", "Pk_SituacaoMatricula")
        Public Sub New() : End Sub
        Public Property Pk_SituacaoMatricula As Integer
        Public Property Descricao As String
        Public Property Abreviatura As String
    End Class

    ''' <summary>
    ''' Same pattern as DisciplinasMISICollection, for SituacaoMatricula rows.
    ''' </summary>
    Public Class SituacaoMatriculaCollection : Inherits ActiveList(Of SituacaoMatricula, SituacaoMatriculaCollection) : End Class

End Namespace
