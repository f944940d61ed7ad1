' Stand-in for ClickOnce's System.Deployment.Application, which can't be had here (Mono's System.Deployment
' holds no types). Compiled into the program where the real one can't be had, with only the members
' Form1.InstallUpdateSyncWithInfo calls. A deployment is the text file deployment.txt beside the program,
' of name=value lines: version (the installed version), updatelocation (a folder holding the offered
' version's files, its own deployment.txt among them) and, in that folder, minimumrequiredversion.
Imports System.IO

Namespace Global.System.Deployment.Application

    Public NotInheritable Class ApplicationDeployment
        Private Const DeploymentFile As String = "deployment.txt"
        Private ReadOnly settings As Dictionary(Of String, String) = ReadSettings(Path.Combine(ProgramFolder, DeploymentFile))

        Private Sub New()
        End Sub

        Private Shared ReadOnly Property ProgramFolder As String
            Get
                Return Path.GetDirectoryName(GetType(ApplicationDeployment).Assembly.Location)
            End Get
        End Property

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return File.Exists(Path.Combine(ProgramFolder, DeploymentFile))
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Return New ApplicationDeployment()
            End Get
        End Property

        Private ReadOnly Property UpdateLocation As String
            Get
                Dim location As String = Nothing
                If Not settings.TryGetValue("updatelocation", location) OrElse location = "" Then
                    Throw New InvalidOperationException("The deployment file names no update location.")
                End If
                Return location
            End Get
        End Property

        Public Function CheckForDetailedUpdate() As UpdateCheckInfo
            Dim offered As Dictionary(Of String, String)
            Try
                offered = ReadSettings(Path.Combine(UpdateLocation, DeploymentFile))
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Throw New DeploymentDownloadException("Cannot read the update location " & UpdateLocation & ": " & ex.Message, ex)
            End Try

            Dim installed As New Version(settings("version"))
            Dim minimum As Version = Nothing
            Dim text As String = Nothing
            If offered.TryGetValue("minimumrequiredversion", text) Then minimum = New Version(text)
            Return New UpdateCheckInfo(New Version(offered("version")) > installed, minimum IsNot Nothing AndAlso minimum > installed, minimum)
        End Function

        ''' <summary>
        ''' Copies the update location's files beside the program. Each file is written under a new name and
        ''' then put in the old one's place, so a running program keeps the file it opened.
        ''' </summary>
        Public Function Update() As Boolean
            For Each source As String In Directory.GetFiles(UpdateLocation)
                Dim target As String = Path.Combine(ProgramFolder, Path.GetFileName(source))
                Try
                    File.Copy(source, target & ".new", True)
                    File.Delete(target)
                    File.Move(target & ".new", target)
                Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                    Throw New DeploymentDownloadException("Cannot copy " & source & ": " & ex.Message, ex)
                End Try
            Next
            Return True
        End Function

        Private Shared Function ReadSettings(fileName As String) As Dictionary(Of String, String)
            Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each line As String In File.ReadAllLines(fileName)
                Dim parts As String() = line.Split({"="c}, 2)
                If parts.Length = 2 Then values(parts(0).Trim()) = parts(1).Trim()
            Next
            Return values
        End Function
    End Class

    Public Class UpdateCheckInfo
        Public ReadOnly Property UpdateAvailable As Boolean
        Public ReadOnly Property IsUpdateRequired As Boolean
        Public ReadOnly Property MinimumRequiredVersion As Version

        Friend Sub New(updateAvailable As Boolean, isUpdateRequired As Boolean, minimumRequiredVersion As Version)
            Me.UpdateAvailable = updateAvailable
            Me.IsUpdateRequired = isUpdateRequired
            Me.MinimumRequiredVersion = minimumRequiredVersion
        End Sub
    End Class

    Public Class DeploymentDownloadException
        Inherits Exception

        Friend Sub New(message As String, innerException As Exception)
            MyBase.New(message, innerException)
        End Sub
    End Class
End Namespace
