' Lists a course's optional units as checkboxes, saves the class described by the DTO, and then
' stores each chosen unit against the saved class key. PopulateForm must run first, because it
' creates the service and sets the limit and the DTO that every later step reads. When the limit
' is zero or the class is being edited, the class is saved at once and _FazSaveModulosOpcionais
' ends False. Saving needs exactly the limit of checked units. It saves the class, stores the
' units and then publishes NovaTurma.
Imports InovarServices.DALDTOs
Imports InovarMais.Auxilio

Public Class JAdicionarModulosOpcionais

    Inherits InovarMais.Core.Web.FormBase

    Private Service As InovarServices.EducacaoFormacaoAdultos.EFAService
    Private dicionarioModulosOpcionais As New Dictionary(Of Integer, String)
    Private _LimiteDeUnidades As Integer
    Private _Pk_Turma As Integer
    Public _FazSaveModulosOpcionais As Boolean ' verifica se é possivel gravar imediatamente as unidades opcionais
    Private _DTOTurma As DTOSaveTurma
    ''' <summary>
    ''' Holds module keys in the same order as the checkbox items, so position i in this list
    ''' belongs to item i.
    ''' </summary>
    Private _ListaDePks As New List(Of Integer)
    Private dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(ByVal NumeroDeUnidadesOpcionais As Integer, ByVal DTOTurma As DTOSaveTurma, EstaAEditar As Boolean)
        ' Warnings stay off while the list is filled, so filling it is not taken as a user change.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _DTOTurma = DTOTurma
        Service = New InovarServices.EducacaoFormacaoAdultos.EFAService
        _LimiteDeUnidades = NumeroDeUnidadesOpcionais
        PreencheListCheckBox(EstaAEditar)
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub


    Private Sub PreencheListCheckBox(EstaEditar As Boolean)
        Dim ListaUnidadesOpciionais As List(Of DTOUnidadesOpcionais) = Service.DaModulosOpcionais(_DTOTurma.Fk_Curso)
        For Each x As DTOUnidadesOpcionais In ListaUnidadesOpciionais
            _ListaDePks.Add(x.Pk_Modulo)
            Me.clbUnidadesOpcionais.Items.Add(x.Designacao, False)
        Next
        _FazSaveModulosOpcionais = True

        ' Or evaluates both sides. With a limit of 0 or while editing, the class is saved here
        ' without waiting for unit selection.
        If (_LimiteDeUnidades = 0) Or (EstaEditar) Then
            _FazSaveModulosOpcionais = False
            SaveTurma()
        End If
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim listadePks As New List(Of Integer)
        ' Gathers keys by position: if items 0 and 2 are checked, the keys at _ListaDePks(0) and
        ' _ListaDePks(2) are taken.
        For i As Integer = 0 To Me.clbUnidadesOpcionais.Items.Count - 1
            If (clbUnidadesOpcionais.GetItemChecked(i)) Then
                listadePks.Add(_ListaDePks(i))
            End If
        Next

        ' primeiro faz save da turma final
        If (Me.clbUnidadesOpcionais.CheckedItems.Count <> _LimiteDeUnidades) Then
            MyMsg.W("Tem que seleccionar pelo menos " & _LimiteDeUnidades & " unidades opcionais.", "DADOS INVÁLidos")
            Exit Sub
        End If

        ' This must come before the loop, because SaveTurma sets _Pk_Turma, which every
        ' GuardaModuloOpcional call uses.
        SaveTurma()


        ' depois faz save das Unidades
        For Each pkMOdulooPcionail As Integer In listadePks
            Service.GuardaModuloOpcional(_Pk_Turma, pkMOdulooPcionail)
        Next

        ' NovaTurma is published again here, after the units are stored, besides the one sent
        ' inside SaveTurma.
        Bus.Publish(New EducacaoFormacaoAdultos.Msg.NovaTurma(Me.SessionId, _Pk_Turma, _DTOTurma.NomeTurma))
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub SaveTurma()
        ' GuardaTurma returns the class key, and that key replaces _Pk_Turma. The last argument is
        ' always False here.
        _Pk_Turma = Service.GuardaTurma(_DTOTurma.Pk_Turma, _DTOTurma.Fk_Curso, _DTOTurma.CodigoCursoUFCD, _DTOTurma.LinguaEstrangeira, _DTOTurma.Designacao, _
                                           _DTOTurma.DataInicio, _DTOTurma.DataFim, _DTOTurma.NomeTurma, _DTOTurma.Termo, _DTOTurma.CodigoMISI, _
                                           _DTOTurma.Financiado, _DTOTurma.Fk_Escola, _DTOTurma.Nivel, _DTOTurma.ExportaMisi, _DTOTurma.AgrupamentoTurmas,
                                           _DTOTurma.IDTurmaExportar, _DTOTurma.Consulta, _DTOTurma.FCT, False)

        Bus.Publish(New EducacaoFormacaoAdultos.Msg.NovaTurma(Me.SessionId, _Pk_Turma, _DTOTurma.NomeTurma))
    End Sub

    Private Sub JAdicionarModulosOpcionais_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Ties the warning to btnGuardar and watches every control on this form for changes.
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
