' Stand-in for the i9 telemetry library (KeenIO): each Send appends what it is given, one JSON line, to the file named by the setting TelemetriaFicheiro.
Imports System.Configuration
Imports System.IO
Imports System.Web.Script.Serialization

Namespace i9.Telemetry.KeenIO

    Friend Module Registo
        Friend Sub Acrescenta(evento As String, app As [Enum], dados As Object)
            Dim ficheiro = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("TelemetriaFicheiro"))
            File.AppendAllText(ficheiro, New JavaScriptSerializer().Serialize(New With {.Data = Now.ToString("s"), .Evento = evento, .App = app.ToString(), .Dados = dados}) & Environment.NewLine)
        End Sub
    End Module

    Public Class AppStart

        Public Sub Send(app As [Enum], connectionString As String, info As Info)
            Acrescenta("AppStart", app, info)
        End Sub

        Public Class Info
            Public Property AppVersionMajor As Integer
            Public Property AppVersionMinor As Integer
            Public Property AppVersionBuild As Integer
            Public Property AppVersionRevision As Integer
            Public Property AppVersion As String
            Public Property NIF As String
            Public Property NomeEscola As String
            Public Property OSInfo As String
            Public Property IP As String
            Public Property MemoriesInfo As New Memories
            Public Property HardDrive1 As DriveInfo
            Public Property HardDrive2 As DriveInfo
            Public Property HardDrive3 As DriveInfo

            Public Class Memories
                Public Property FreePhysicalMemoryInKilobytes As Long
                Public Property FreeVirtualMemoryInKilobytes As Long
                Public Property TotalPhysicalMemoryInKilobytes As Long
                Public Property TotalVirtualMemorySizeInKilobytes As Long
            End Class

            Public Class DriveInfo
                Public Property FreeSpaceInBytes As Long
                Public Property TotalFreeSpaceInBytes As Long
                Public Property TotalSizeInBytes As Long
                Public Property Format As String
                Public Property Name As String
            End Class
        End Class

    End Class

    Public Class AppError

        Public Sub Send(app As [Enum], connectionString As String, infos As List(Of Info))
            Acrescenta("AppError", app, infos)
        End Sub

        Public Class Info
            Public Property AppVersionMajor As Integer
            Public Property AppVersionMinor As Integer
            Public Property AppVersionBuild As Integer
            Public Property AppVersionRevision As Integer
            Public Property AppVersion As String
            Public Property OSInfo As String
            Public Property NIF As String
            Public Property NomeEscola As String
            Public Property Type As String
            Public Property StackTrace As String
            Public Property Data As String
            Public Property Source As String
            Public Property Target As String
        End Class

    End Class

End Namespace
