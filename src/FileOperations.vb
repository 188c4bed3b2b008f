' Copies and deletes files only when the source exists, carries out the post-conversion action
' stored in afterConversion (shutdown, standby, hibernate, ending the program or a success
' message), ends processes by name, formats byte counts and recolours glass buttons for the
' current theme. GetFilesRecursive walks folders depth first with a stack, and
' My.Settings.RecurseSubDirectories decides whether it stops after the first folder.
Imports System.IO
Imports System.Security.AccessControl

Module FileOperations

    Public Function fileCopy(ByVal fromFileLocation, ByVal toFileLocation)

        ' Returns False and copies nothing when the source is missing; File.Copy without overwrite
        ' throws if the target already exists.
        If File.Exists(fromFileLocation) Then
            File.Copy(fromFileLocation, toFileLocation)
            Return True
        End If
        Return False
    End Function

    Public Function fileDelete(ByVal fromFileLocation)

        If File.Exists(fromFileLocation) Then
            File.Delete(fromFileLocation)
            Return True
        End If
        Return False
    End Function

    Public Sub shutDownSystem()
        ' Starts the shutdown command with a zero-second delay, so the machine powers off at once.
        System.Diagnostics.Process.Start("shutdown", "-s -t 00")
    End Sub

    Public Sub HibernateSystem()
        ' Both True arguments force the hibernation and disable wake events.
        Application.SetSuspendState(PowerState.Hibernate, True, True)
    End Sub

    Public Sub StandbySystem()
        Application.SetSuspendState(PowerState.Suspend, True, True)
    End Sub

    Public Sub endApplication()
        Dim currentProcess As Process = System.Diagnostics.Process.GetCurrentProcess()
        ' Kill ends the process immediately, so open forms get no normal closing events.
        currentProcess.Kill()
        Application.Exit()
    End Sub

    Public Sub killProcess(ByRef strProcessToKill As String)
        Dim AllProcesses() As Process = System.Diagnostics.Process.GetProcesses()

        For Each pProcess As Process In AllProcesses
            ' ProcessName has no ".exe" extension and is compared case-sensitively; every process
            ' with that name is killed, not just the first.
            If pProcess.ProcessName = strProcessToKill Then
                pProcess.Kill()
            End If
        Next
    End Sub

    ''' <summary>
    ''' The filesize parameter is untyped, so the comparisons and divisions are late bound.
    ''' </summary>
    Function GetSize(ByVal filesize) As String
        Try
            If filesize < 1024 Then
                Return String.Format("{0:N0} bytes", filesize)
            ElseIf filesize < 1024 * 1024 - 1024 Then
                Return String.Format("{0:N2} KB", filesize / 1024)
            ElseIf filesize < 1024 * 1024 * 1024 - 1024 * 1024 Then
                Return String.Format("{0:N2} MB", filesize / (1024 * 1024))
            Else
                Return String.Format("{0:N2} GB", filesize / (1024 * 1024 * 1024))

            End If
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString)
            inserthandlederror(ex.ToString, "novalue", "novalue")

            ' On failure the raw value is returned unformatted.
            Return filesize

        End Try

    End Function

    Public Sub processAfterConversion()
        ' Values 1 to 5 pick the action; any other value does nothing.
        If My.Settings.afterConversion = 5 Then
            shutDownSystem()
        ElseIf My.Settings.afterConversion = 4 Then
            StandbySystem()
        ElseIf My.Settings.afterConversion = 3 Then
            HibernateSystem()
        ElseIf My.Settings.afterConversion = 2 Then
            endApplication()
        ElseIf My.Settings.afterConversion = 1 Then

            dlgMsgBox.DlgMsgBox_show(My.Resources.Finishedconversionsuccessfully, My.Resources.Success, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    Public Sub highlightButton(ByVal btnSelected As GlassButton)
        ' Every listed theme uses the same black and white colours. BlueWheels and PinkFlower also
        ' clear the background image, which dehighlightButton restores for PinkFlower. Any
        ' unlisted theme leaves the button unchanged.
        If My.Settings.Theme = My.Resources.BlueWheels Then
            btnSelected.BackColor = Color.Black
            btnSelected.ForeColor = Color.White
            btnSelected.OuterBorderColor = Color.Black
            btnSelected.BackgroundImage = Nothing
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            btnSelected.BackColor = Color.Black
            btnSelected.ForeColor = Color.White
            btnSelected.OuterBorderColor = Color.Black
            btnSelected.BackgroundImage = Nothing
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            btnSelected.BackColor = Color.Black
            btnSelected.ForeColor = Color.White
            btnSelected.OuterBorderColor = Color.Black
        ElseIf My.Settings.Theme = My.Resources.LightBlue Then
            btnSelected.BackColor = Color.Black
            btnSelected.ForeColor = Color.White
            btnSelected.OuterBorderColor = Color.Black
        End If

    End Sub

    Public Sub dehighlightButton(ByVal btnSelected As GlassButton)
        If My.Settings.Theme = My.Resources.BlueWheels Then
            btnSelected.BackColor = Color.Transparent
            btnSelected.ForeColor = Color.Black
            btnSelected.OuterBorderColor = Color.Black
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            btnSelected.BackColor = Color.Transparent
            btnSelected.ForeColor = Color.Black
            btnSelected.OuterBorderColor = Color.Black
            btnSelected.BackgroundImage = My.Resources.conversion_button_wheels_flowers
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            btnSelected.BackColor = Color.LightCyan
            btnSelected.ForeColor = Color.Black
            btnSelected.OuterBorderColor = Color.SlateGray
        ElseIf My.Settings.Theme = My.Resources.LightBlue Then
            btnSelected.BackColor = Color.SkyBlue
            btnSelected.ForeColor = Color.Black
            btnSelected.OuterBorderColor = Color.SlateGray
        End If

    End Sub


    Public Function App_Path() As String

        Return AppDomain.CurrentDomain.BaseDirectory
    End Function

    ''' <summary>
    ''' Gets the set of files from a directory(Initial) according to file type(fileType)
    ''' </summary>

    Public Function GetFilesRecursive(ByVal initial As String, ByVal fileType As String) As List(Of String)
        ' initial - is the folder from where to start the search 

        ' fileType - is the type of file which is required default is "*.*"


        ' This list is used to store the paths traversed  
        Dim result As New List(Of String)
        ' This stack stores the directories to process.  
        Dim stack As New Stack(Of String)
        ' Add the initial directory  
        stack.Push(initial)
        ' In VB a string compared with Nothing is also equal when it is "", so an empty type also
        ' searches "*.*".
        If fileType = Nothing Then
            fileType = "*.*"
        End If

        ' -- Continue processing for each stacked directory  
        Do While (stack.Count > 0)
            ' -- Get top directory string  
            Dim dir As String = stack.Pop
            ' A folder that raises UnauthorizedAccessException is skipped silently, along with its
            ' files and its subfolders. Other errors are shown and logged, and the walk continues.
            Try
                ' Add all immediate file paths 
                result.AddRange(Directory.GetFiles(dir, fileType))
                ' Loop through all subdirectories and add them to the stack.  
                Dim directoryName As String
                ' Subfolders are pushed, so the last one pushed is visited next, giving a
                ' depth-first order.
                For Each directoryName In Directory.GetDirectories(dir)
                    stack.Push(directoryName)
                Next

            Catch ex As UnauthorizedAccessException

            Catch ex As Exception
                dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                inserthandlederror(ex.ToString, "novalue", "novalue")

            End Try
            ' Without recursion only the initial folder's files are returned. The subfolders
            ' already pushed are never popped.
            If My.Settings.RecurseSubDirectories = False Then 'if recurse process subdirectory is switched off then
                ' the moment we top add files from one folder the we exit the loop
                Return result
            End If
        Loop
        Return result
    End Function

    Private Function dirPermission(ByVal DirName As String)
        Dim dirinfo As New DirectoryInfo(DirName)
        Dim dirsecurity As DirectorySecurity = dirinfo.GetAccessControl
        ' Both explicit and inherited rules are read, with identities resolved to NTAccount names.
        Dim dirrules As AuthorizationRuleCollection = dirsecurity.GetAccessRules(True, True, System.Type.GetType("System.Security.Principal.NTAccount"))
        For Each accrule As FileSystemAccessRule In dirrules
            Dim rights As FileSystemRights = accrule.FileSystemRights

            ' Returns True at the first rule whose rights include the ReadData bit, and False when
            ' no rule has it.
            If (rights And FileSystemRights.ReadData) = FileSystemRights.ReadData Then
                Return True
            End If
        Next
        Return False

    End Function


End Module
