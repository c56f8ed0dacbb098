' Lets the user map a class and each of its disciplines to MISI codes, then saves those mappings.
' PopulateForm must be called with the class DTO before saving, because it creates the service and
' stores the class that the save handler reads. It fills the discipline grid, whose combo column
' lists MISI disciplines and is preset from stored links. It then fills the course combo with one
' code chosen by level, or with codes found from the UFCD reference prefix. Saving writes the
' chosen code to the class, updates or adds one link per grid row, and closes the form.
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices.DALDTOs
Imports System.Web.UI
Imports InovarMais.Core
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports SubSonic
Imports InovarMais.Core.Ext
Imports InovarDal.DALMISI

Public Class J_CorrespondensiaMISI


    Private servico As EFAService


    Private _Curso As DTOTurma
    ''' <summary>
    ''' Load gives this the save button and grid to watch for unsaved edits.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(ByVal Curso As DTOTurma)



        ' Warnings stay off while the form is filled, so loading data is not taken for a user
        ' edit; they are turned back on at the end of this method.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        servico = New EFAService

        _Curso = Curso

        PreencheDisciplinasDoCurso()

        ' A zero reference means no UFCD reference, so the course is shown by class name and its
        ' code depends only on the course level.
        If Curso.CodigoReferenciaUFCD = 0 Then


            LblNomeCurso.Text = Curso.NomeTurma


            Dim Dados = servico.DaDadosDoCurso(Curso.Pk_Curso)

            ' Level "4" gives code 990101; any other level value gives 990102.
            Select Case Dados.Niveis

                Case "4"
                    PreencheCodigosMISIEscolar(990101)
                Case Else
                    PreencheCodigosMISIEscolar(990102)


            End Select


            cmbCursosMISI.SelectedValue = Curso.CodigoMISI


        Else

            LblNomeCurso.Text = Curso.Percurso & " - " & Curso.Designacao

            PreencheCodigosMISI()

            cmbCursosMISI.SelectedValue = Curso.CodigoMISI


        End If

        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    ''' <summary>
    ''' The combo gets a one-row Key/Value table whose shown text is "code - description".
    ''' </summary>
    Private Sub PreencheCodigosMISIEscolar(ByVal Codigo As Integer)
        Dim table As New DataTable


        table.Columns.Add("Key", GetType(Integer))
        table.Columns.Add("Value", GetType(String))
        table.AcceptChanges()

        Dim Linha = servico.DaLinhaCursoMISIDoCodigo(Codigo)

        table.Rows.Add(Linha.CodigoMISI, Linha.CodigoMISI & " - " & Linha.Descricao)

        cmbCursosMISI.DataSource = table
        cmbCursosMISI.ValueMember = "Key"
        cmbCursosMISI.DisplayMember = "Value"

    End Sub

    Private Sub PreencheCodigosMISI()

        ' Keeps the first three decimal digits of the reference, e.g. 123456 gives "123"; a
        ' reference under three digits makes Substring throw.
        Dim Codigo = CStr(_Curso.CodigoReferenciaUFCD).Substring(0, 3)

        Dim table As New DataTable


        table.Columns.Add("Key", GetType(Integer))
        table.Columns.Add("Value", GetType(String))
        table.AcceptChanges()


        Dim Dt = servico.DaLinhasCursoMISIDoCodigo(CInt(Codigo))

        ' When no rows come back, the combo keeps whatever data source it had before.
        If Dt Is Nothing Then Exit Sub

        For Each linha As DataRow In Dt.Rows

            table.Rows.Add(linha("CodigoMISI"), linha("CodigoMISI").ToString & " - " & linha("Descricao").ToString)

        Next

        table.AcceptChanges()

        cmbCursosMISI.DataSource = table
        cmbCursosMISI.ValueMember = "Key"
        cmbCursosMISI.DisplayMember = "Value"

    End Sub

    Private Sub btGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        If cmbCursosMISI.SelectedValue Is Nothing Then

            MyMsg.W("Tem que escolher uma correspondencia!")
            Exit Sub

        End If

        Dim registoTurma As New InovarDal.DALEducacaoFormacaoAdultos.Turma(_Curso.Pk_Turma)

        registoTurma.Cod_Misi = CInt(cmbCursosMISI.SelectedValue)

        registoTurma.Save()

        For Each linha As DataGridViewRow In DGDisciplinas.Rows

            Dim dta = DirectCast(linha.Tag, DTODisciplinasEFA)

            ' Looks for an existing link for this class and discipline. When one is found, it is
            ' reloaded by its key so Save updates it rather than adding a second link.
            Dim ligacao = InovarDal.DALEducacaoFormacaoAdultos.DB.Select().From(LigacaoDisciplinaCodigoMisi.Schema).Where(LigacaoDisciplinaCodigoMisi.Columns.Fk_Turma).IsEqualTo(_Curso.Pk_Turma).And(LigacaoDisciplinaCodigoMisi.Columns.Fk_Disciplina).IsEqualTo(dta.Pk_Disciplina).ExecuteSingle(Of LigacaoDisciplinaCodigoMisi)()

            Dim Ligacaodisc As New LigacaoDisciplinaCodigoMisi(0)

            If ligacao IsNot Nothing Then

                Ligacaodisc = New LigacaoDisciplinaCodigoMisi(ligacao.Pk_LigacaoDisciplinaCodigoMisi)

            End If

            Ligacaodisc.Fk_Disciplina = dta.Pk_Disciplina

            Ligacaodisc.Fk_Turma = _Curso.Pk_Turma

            ' The value comes from the MISI combo column, whose keys are CodDisc values; unmapped
            ' rows hold 0.
            Ligacaodisc.CodigoMisi = CDbl(linha.Cells(dgtDisciplinaMISI.Name).Value)

            Ligacaodisc.Save()

        Next

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Close()
        Me.Dispose()

    End Sub


    ''' <summary>
    ''' Preenche as disciplinas do curso
    ''' </summary>
    Private Sub PreencheDisciplinasDoCurso()

        Dim DisciplinasCurso As List(Of InovarServices.DALDTOs.DTODisciplinasEFA) = servico.DaDisciplinasPorTurma(_Curso.Pk_Turma, 0)

        Dim table As New System.Data.DataTable

        table.Columns.Add("key", GetType(Integer))
        table.Columns.Add("val", GetType(String))
        table.AcceptChanges()

        ' The same list of MISI disciplines backs the combo in every grid row.
        Dim LDisciplinasMisi As InovarDal.DALMISI.DisciplinasMISICollection = servico.DaListaDisciplinasEFAMisi()

        For Each Disciplina As InovarDal.DALMISI.DisciplinasMISI In LDisciplinasMisi

            table.Rows.Add(Disciplina.CodDisc, Disciplina.Disciplina)

        Next

        table.AcceptChanges()

        dgtDisciplinaMISI.DataSource = table.DefaultView
        dgtDisciplinaMISI.DisplayMember = "val"
        dgtDisciplinaMISI.ValueMember = "key"

        For Each linha As DTODisciplinasEFA In DisciplinasCurso

            ' Stays 0 when the discipline has no stored link.
            Dim Coddisc = 0


            Dim Ligacaodisc = servico.DaLigacaoDisciplinaMisi(_Curso.Pk_Turma, linha.Pk_Disciplina)


            If Ligacaodisc IsNot Nothing Then

                Coddisc = CInt(Ligacaodisc.CodigoMisi)

            End If

            DGDisciplinas.Rows.Add(linha.Disciplina, Coddisc)

            ' The Tag keeps the discipline DTO so saving can read its Pk_Disciplina.
            DGDisciplinas.LastRow.Tag = linha

        Next

    End Sub

    Private Sub J_CorrespondensiaMISI_Load(sender As Object, e As EventArgs) Handles Me.Load

        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {DGDisciplinas})

    End Sub
End Class
