
Imports System.Configuration
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports System.Diagnostics

Imports InovarServices
Imports System

Imports System.Data.SqlClient
Imports System.Web.ApplicationServices
Imports InovarDal.DALSASE
Imports InovarDal
Imports InovarMais.Core
Imports InovarMais.Core.Web.Style
Imports System.Reflection
Imports InovarMais.Core.Shared
Imports System.Web.UI
Imports Gizmox.WebGUI.Forms.Skins
Imports InovarTasks
Imports i9.Telemetry
Imports i9.Telemetry.Shared

''' <summary>
''' Handles the ASP.NET application lifecycle. Startup registers connection strings, updates
''' databases, sends startup telemetry and can anonymize data. Unhandled errors are written to the
''' event log and sent as telemetry, and shutdown reasons go to the event log.
''' </summary>
Public Class Global_asax
    Inherits System.Web.HttpApplication

    ''' <summary>
    ''' Connection strings are registered first because the updater and later startup steps read
    ''' them through SQL.
    ''' </summary>
    Private Sub VerificaActualizacao()
        SetConnectionString()
        Dim bds As BdItem() = {BdItem.Imagens, BdItem.Misi, BdItem.Ident, BdItem.Efa, BdItem.Utilizadores}

        Dim updater As New BDsUpdater(1, bds)
        Dim result = updater.Run(0, False)

        ' A False result means the update failed, and updater.Erro is emailed via
        ' GravaMostraErrosNaActualizacao.
        If result = False Then GravaMostraErrosNaActualizacao(updater.Erro)

    End Sub

    ''' <summary>
    ''' Four databases are always anonymized. Each optional database is added only when its
    ''' subsystem is present and AnonimizadorBDs reports an anonymization function for it.
    ''' </summary>
    Private Sub AnonimizaBaseDados()
        Dim bds = New BdItem() {BdItem.Imagens, BdItem.Ident, BdItem.Efa, BdItem.Utilizadores}.ToList()
        If InovarServices.SubSistema.TemProfissional(False) AndAlso AnonimizadorBDs.TemFuncaoAnonimizacao(BdItem.Profissional) Then
            bds.Add(BdItem.Profissional)
        End If
        If InovarServices.SubSistema.TemSase() AndAlso AnonimizadorBDs.TemFuncaoAnonimizacao(BdItem.Sase) Then
            bds.Add(BdItem.Sase)
        End If
        If InovarServices.SubSistema.TemPessoal() AndAlso AnonimizadorBDs.TemFuncaoAnonimizacao(BdItem.Pessoal) Then
            bds.Add(BdItem.Pessoal)
        End If
        If InovarServices.SubSistema.TemRecorrente() AndAlso AnonimizadorBDs.TemFuncaoAnonimizacao(BdItem.Recorrente) Then
            bds.Add(BdItem.Recorrente)
        End If
        If InovarServices.SubSistema.TemRegular() AndAlso AnonimizadorBDs.TemFuncaoAnonimizacao(BdItem.Basico) Then
            bds.Add(BdItem.Basico)
        End If
        Dim anonimizador As New AnonimizadorBDs(bds)
        Dim result = anonimizador.Run(False)
        Dim erro = anonimizador.Erro
        ' Failures reuse the same email path as update errors.
        If result = False Then GravaMostraErrosNaActualizacao(erro)
    End Sub

    ''' <summary>
    ''' Registers one connection string per BdItem. All except Utilizadores come from
    ''' SubsonicProviderHelpers, and Utilizadores comes from the "ConexaoUtilizadores" app setting.
    ''' </summary>
    Private Sub SetConnectionString()

        SQL.SetConnectionString(BdItem.Sase, SubsonicHelper.ConnString.SubsonicProviderHelpers.Sase)
        SQL.SetConnectionString(BdItem.Efa, SubsonicHelper.ConnString.SubsonicProviderHelpers.Efa)
        SQL.SetConnectionString(BdItem.FModulares, SubsonicHelper.ConnString.SubsonicProviderHelpers.FModulares)
        SQL.SetConnectionString(BdItem.Ident, SubsonicHelper.ConnString.SubsonicProviderHelpers.Ident)
        SQL.SetConnectionString(BdItem.Imagens, SubsonicHelper.ConnString.SubsonicProviderHelpers.Imagens)
        SQL.SetConnectionString(BdItem.Misi, SubsonicHelper.ConnString.SubsonicProviderHelpers.Misi)
        SQL.SetConnectionString(BdItem.Pessoal, SubsonicHelper.ConnString.SubsonicProviderHelpers.Pessoal)
        SQL.SetConnectionString(BdItem.Profissional, SubsonicHelper.ConnString.SubsonicProviderHelpers.Profissional)
        SQL.SetConnectionString(BdItem.Recorrente, SubsonicHelper.ConnString.SubsonicProviderHelpers.Recorrente)
        SQL.SetConnectionString(BdItem.Basico, SubsonicHelper.ConnString.SubsonicProviderHelpers.Basico)
        SQL.SetConnectionString(BdItem.Utilizadores, ConfigurationManager.AppSettings("ConexaoUtilizadores"))

    End Sub

    Private Sub GravaMostraErrosNaActualizacao(ByVal erros As String)

        Dim VersaoActual As String = Utils.ConstroiVersaoDoPrograma(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, True)
        ' Dots in the version become underscores. For example, if ConstroiVersaoDoPrograma returns
        ' "3.2", the subject is "Erros_Actualizacao_3_2".
        Dim assunto As String = "Erros_Actualizacao_" + Replace(VersaoActual, ".", "_")

        ' The error text is the email body, sent to a fixed recipient.
        Email.Send(assunto, erros, "update@fornecedor.example")

    End Sub

    Private Sub SendAppStartInfo()
        ' School data is read for id 1 and supplies the NIF and printed name sent with the
        ' telemetry.
        Dim Escola = (New GLOBAL_.EscolaService).Get_DadosEscola(1)
        Dim vVersion = My.Application.Info.Version
        Dim memoryInfo = Utils.GetMemoryInfo
        Dim info As New KeenIO.AppStart.Info With {
            .AppVersionMajor = vVersion.Major,
            .AppVersionMinor = vVersion.Minor,
            .AppVersionBuild = vVersion.Build,
            .AppVersionRevision = vVersion.Revision,
            .AppVersion = String.Join(".", vVersion.Major, vVersion.Minor, vVersion.Build, vVersion.Revision)
            }
        info.NIF = Escola.Nif
        info.NomeEscola = Escola.NomeImpressao
        info.OSInfo = Utils.GetOSInfo
        info.IP = GetServerNameAndIp()
        info.MemoriesInfo.FreePhysicalMemoryInKilobytes = memoryInfo.FreePhysicalMemory
        info.MemoriesInfo.FreeVirtualMemoryInKilobytes = memoryInfo.FreeVirtualMemory
        info.MemoriesInfo.TotalPhysicalMemoryInKilobytes = memoryInfo.TotalPhysicalMemory
        info.MemoriesInfo.TotalVirtualMemorySizeInKilobytes = memoryInfo.TotalVirtualMemorySize
        ' The counter advances only for fixed drives that are ready. The first three fill
        ' HardDrive1 to HardDrive3, and a fourth reaches Case Else and ends the loop, so any later
        ' drives are skipped.
        Dim counter = 1
        For Each Drive As IO.DriveInfo In My.Computer.FileSystem.Drives
            ' Drives that are not ready are skipped before any size or format property is read,
            ' since DriveInfo throws for them.
            If Not Drive.IsReady Then Continue For
            If Drive.DriveType = IO.DriveType.Fixed Then

                Dim driveInfo As New KeenIO.AppStart.Info.DriveInfo With
                {
                    .FreeSpaceInBytes = Drive.AvailableFreeSpace,
                    .TotalFreeSpaceInBytes = Drive.TotalFreeSpace,
                    .TotalSizeInBytes = Drive.TotalSize,
                    .Format = Drive.DriveFormat,
                    .Name = Drive.Name
                    }
                Select Case counter
                    Case 1
                        info.HardDrive1 = driveInfo
                    Case 2
                        info.HardDrive2 = driveInfo
                    Case 3
                        info.HardDrive3 = driveInfo
                    Case Else
                        Exit For
                End Select
                counter += 1
            End If
        Next
        Dim keen As New KeenIO.AppStart
        ' The EFA connection string is passed along with the collected info.
        keen.Send(AppItem.Ed_Adultos, SQL.GetConnectionString(BdItem.Efa), info)

    End Sub

    ''' <summary>
    ''' The order matters. Styling is enabled first, then the update runs, which also registers
    ''' connection strings. Telemetry and anonymization run afterwards because both depend on those
    ''' connection strings.
    ''' </summary>
    Public Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        Styler.EnableWith(Assembly.GetExecutingAssembly())
        VerificaActualizacao()
        SendAppStartInfo()
        Dim anonymous = ConfigurationManager.AppSettings("runAnonymized")
        If Not String.IsNullOrWhiteSpace(anonymous) Then
            ' The check is case-insensitive and accepts only "true" or "1". For example, "TRUE"
            ' anonymizes, but "yes" does not.
            If {"true", "1"}.Contains(anonymous.ToLower) Then
                AnonimizaBaseDados()
            End If
        End If
    End Sub

    Public Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Public Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Public Sub Application_AuthenticateRequest(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Runs before every request handler and stores the key in application state each time.
    ''' </summary>
    Public Sub Application_PreRequestHandlerExecute(ByVal sender As Object, ByVal e As EventArgs)
        'Creates a valid key to allow the Telerik controls working
        System.Web.HttpContext.Current.Application("Telerik.Web.UI.Key") = "<TELERIK_UI_KEY>"
    End Sub

    Sub Application_Error(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim servico As New GLOBAL_.EscolaService
        Dim escola As DALIDENT.Escola

        ' Error reports carry the data of school 1, which is read before the exception is
        ' inspected.
        escola = servico.Get_DadosEscola(1)
        Dim keen As New KeenIO.AppError
        ' Code that runs when an unhandled error occurs
        Dim infos As New List(Of KeenIO.AppError.Info)
        Dim osInfo = Utils.GetOSInfo
        Dim vVersion = My.Application.Info.Version
        ' GetBaseException returns the innermost exception of the chain. For an ordinary chain it
        ' has no InnerException, so the loop below records a single entry.
        Dim lastException = Context.Server.GetLastError().GetBaseException()
        ' The type name is taken once and stamped on every entry.
        Dim exceptionType = lastException.GetType().FullName
        Dim sb As New Text.StringBuilder
        sb = sb.AppendLine("Type = " & exceptionType)
        Dim innerException = lastException

        While innerException IsNot Nothing
            Dim info As New KeenIO.AppError.Info With {
                .AppVersionMajor = vVersion.Major,
                .AppVersionMinor = vVersion.Minor,
                .AppVersionBuild = vVersion.Build,
                .AppVersionRevision = vVersion.Revision,
                .AppVersion = String.Join(".", vVersion.Major, vVersion.Minor, vVersion.Build, vVersion.Revision),
                .OSInfo = osInfo,
                .NIF = escola.Nif,
                .NomeEscola = escola.NomeImpressao,
                .Type = exceptionType,
                .StackTrace = innerException.Message + Environment.NewLine + innerException.StackTrace
            }
            sb = sb.AppendLine(info.StackTrace)

            If innerException.Data IsNot Nothing Then
                For Each entry As System.Collections.DictionaryEntry In innerException.Data
                    ' Data entries are joined as "key: value" lines into info.Data, which is also
                    ' appended to the log text.
                    info.Data = info.Data & entry.Key.ToString() & ": " & entry.Value.ToString() & Environment.NewLine
                Next
                sb = sb.Append("Data: " & Environment.NewLine & info.Data)
            End If

            info.Source = innerException.Source
            ' The target is the declaring type's full name plus the method's metadata token, for
            ' example "Ns.Cls / 123". It is empty when TargetSite is Nothing.
            info.Target = If(innerException.TargetSite IsNot Nothing, innerException.TargetSite.DeclaringType.FullName & " / " & innerException.TargetSite.MetadataToken.ToString, String.Empty)

            sb = sb.AppendLine("Source: " & innerException.Source)
            sb = sb.AppendLine("Target: " & info.Target)
            ' Advancing before the Add is safe because info is already complete.
            innerException = innerException.InnerException
            infos.Add(info)
        End While

        'escreve no event log
        Try
            Dim elog As New EventLog()
            ' The event source is the base exception's Source.
            elog.Source = lastException.Source
            elog.WriteEntry(sb.ToString(), EventLogEntryType.Error)
        Catch ex As Exception
            ' sem acesso ao event log; o erro continua a ser enviado abaixo
        End Try

        ' All collected entries are sent in one call.
        keen.Send(AppItem.Ed_Adultos, SQL.GetConnectionString(BdItem.Efa), infos)
    End Sub

    Public Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Uses reflection on private HttpRuntime fields to record why ASP.NET shut the application
    ''' down. It returns silently if the runtime instance cannot be read.
    ''' </summary>
    Public Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)

        Dim runtime As System.Web.HttpRuntime = _
                TryCast(GetType(System.Web.HttpRuntime).InvokeMember("_theRuntime", _
                BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.GetField, _
                Nothing, Nothing, Nothing), System.Web.HttpRuntime)

        If (runtime Is Nothing) Then
            Return
        End If

        Dim shutDownMessage As String = _
                TryCast(runtime.[GetType]().InvokeMember("_shutDownMessage", _
                BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.GetField, _
                Nothing, runtime, Nothing), String)

        Dim shutDownStack As String = _
                TryCast(runtime.[GetType]().InvokeMember("_shutDownStack", _
                BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.GetField, _
                Nothing, runtime, Nothing), String)

        Dim eventSource As String = ".NET Runtime"

        ' The ".NET Runtime" source is registered under the Application log when it is missing,
        ' before writing to it.
        If (Not EventLog.SourceExists(eventSource)) Then
            EventLog.CreateEventSource(eventSource, "Application")
        End If

        Dim log As New EventLog()
        log.Source = eventSource

        ' Message and stack are written as two labelled blocks separated by blank lines.
        Dim message As String = String.Format(vbCrLf & vbCrLf & _
                        "_shutDownMessage={0}" & vbCrLf & vbCrLf & _
                        "_shutDownStack={1}", _
                        shutDownMessage, shutDownStack)

        log.WriteEntry(message, EventLogEntryType.Error)

    End Sub

    Private Function GetServerNameAndIp() As String
        Dim strHostName As String = System.Net.Dns.GetHostName()
        Dim ipEntry As System.Net.IPAddress() = System.Net.Dns.GetHostAddresses(strHostName)
        Dim ip = ipEntry.LastOrDefault(Function(a) a.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork)
        If ip Is Nothing Then
            'se for só IPv6... mas, que diabo!!!
            ip = ipEntry.LastOrDefault()
        End If
        If ip Is Nothing Then
            ip = System.Net.IPAddress.Parse("0.0.0.0")
        End If
        Return strHostName & " " & ip.ToString
    End Function

End Class
