' Keeps program state in the current user's registry under Software\VelleNix. RecentFiles reads
' the recent-file entries, drops those whose file no longer exists, orders them newest first and
' prunes the stored set to fifty. MyRegistry exposes single values such as versions, token counts
' and URLs as properties that reopen the key on each access. writeFirstRunRegSettings has to run
' first, because the integer getters parse the stored value and throw when it is missing.
' RegisterTrust adds the startup folder as an Excel trusted location for each Office version key
' it finds.
Option Compare Text
Imports Microsoft.Win32

''' <summary>
''' Each instance serves both as one entry (path, date, project name) and as the loader that returns
''' a list of such entries.
''' </summary>
Public Class RecentFiles
    Public dateModified As DateTime
    Public filePath As String
    Public ProjectName As String
    ''' <summary>
    ''' Upper bound on stored recent-file entries; surplus ones are deleted from the registry after
    ''' sorting.
    ''' </summary>
    Private Const MAXRECENTS As Integer = 50
    Private RecentFilesList As New List(Of RecentFiles)

    Public Function getRecentFiles() As List(Of RecentFiles)
        ' Any statement that fails, such as a CDate on data it cannot convert, is skipped and
        ' execution continues with the next statement.
        On Error Resume Next

        Dim tmpRegistry As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\RecentFiles\")
        Dim entryDate As System.DateTime
        Dim strArr() As String
        Dim arrMyModified As New ArrayList
        Dim arrFiles As New ArrayList
        Dim arrProjects As New ArrayList
        ' A value name holds the file path with each backslash stored as a percent sign, and its
        ' data is a date, then <>, then the project name; the name C:%jobs%a.txt with project P1
        ' becomes path C:\jobs\a.txt and project P1.
        Dim valueNames() As String = tmpRegistry.GetValueNames
        For i = 0 To valueNames.Length - 1
            strArr = Split(tmpRegistry.GetValue(valueNames(i)), "<>")
            entryDate = CDate(strArr(0))

            Dim entryPath As String = Replace(valueNames(i), "%", "\")
            If (IO.File.Exists(entryPath)) Then
                arrFiles.Add(entryPath)
                arrMyModified.Add(entryDate)
                arrProjects.Add(strArr(1))
            Else
                ' Entries whose file has gone are removed from the registry as they are found, so
                ' they never reach the sort.
                tmpRegistry.DeleteValue(valueNames(i))
            End If
        Next

        ' Bubble sort, newest date first, swapping the three parallel lists together so index i
        ' still describes one file; dates 1, 3, 2 become 3, 1, 2 and then 3, 2, 1 in the first
        ' pass.
        For Loopindex = 0 To arrMyModified.Count - 1
            For InnerLoopIndex = 0 To arrMyModified.Count - 2
                If arrMyModified(InnerLoopIndex) < arrMyModified(InnerLoopIndex + 1) Then
                    Dim tmpDate = arrMyModified(InnerLoopIndex)
                    arrMyModified(InnerLoopIndex) = arrMyModified(InnerLoopIndex + 1)
                    arrMyModified(InnerLoopIndex + 1) = tmpDate

                    Dim tmpFile = arrFiles(InnerLoopIndex)
                    arrFiles(InnerLoopIndex) = arrFiles(InnerLoopIndex + 1)
                    arrFiles(InnerLoopIndex + 1) = tmpFile

                    Dim tmpProject = arrProjects(InnerLoopIndex)
                    arrProjects(InnerLoopIndex) = arrProjects(InnerLoopIndex + 1)
                    arrProjects(InnerLoopIndex + 1) = tmpProject

                End If
            Next
        Next

        ' Only entries from index 50 onward, the oldest after sorting, lose their registry value,
        ' named by turning the path back into its percent form; the list built below still holds
        ' every entry found in this call.
        If arrMyModified.Count > MAXRECENTS Then
            For i = MAXRECENTS To arrMyModified.Count - 1
                tmpRegistry.DeleteValue(Replace(arrFiles(i), "\", "%"))
            Next
        End If

        For i = 0 To arrMyModified.Count - 1
            Dim x As New RecentFiles With {
                .filePath = arrFiles(i),
                .dateModified = arrMyModified(i),
                .ProjectName = arrProjects(i)
            }
            ' The list lives on the instance, so each call adds to whatever earlier calls left in
            ' it.
            RecentFilesList.Add(x)
            x = Nothing
        Next
        arrFiles = Nothing
        arrMyModified = Nothing
        arrProjects = Nothing
        tmpRegistry.Close()
        Return RecentFilesList
        On Error GoTo 0
    End Function
End Class
''' <summary>
''' Settings live under HKCU\Software\VelleNix. writeFirstRunRegSettings supplies the values the
''' getters below read.
''' </summary>
Module MyRegistry
    ''' <summary>
    ''' Defaults that writeFirstRunRegSettings stores; the getters read the registry copies, not
    ''' these constants.
    ''' </summary>
    Private Const CurVersion As Double = 2.0R
    Private Const NewVersionA As Double = 2.0R
    Private Const versionUrlA As String = "https://updates.example/download/"
    Private Const backUpUrlA As String = "http://backup.example/"
    Private Const TokensA As Integer = 20
    Private Const MaxTokensA As Integer = 30
    ''' <summary>
    ''' Late-bound shell object whose RegWrite takes full hive paths and a value type name;
    ''' RegisterTrust uses it.
    ''' </summary>
    Dim objShell As Object = CreateObject("WScript.Shell", "")

    ''' <summary>
    ''' For each listed Office version whose key exists, adds the startup folder as an Excel
    ''' trusted location with subfolders allowed. A version that isn't present is skipped.
    ''' </summary>
    Public Sub RegisterTrust()
        Dim hkcu As RegistryKey
        hkcu = Registry.CurrentUser
        hkcu.CreateSubKey("Software\VelleNix\")
        Dim arrCurOfficeTrustVersions(7) As String
        arrCurOfficeTrustVersions(0) = "HKEY_CURRENT_USER\Software\Microsoft\Office\16.0\"
        arrCurOfficeTrustVersions(1) = "HKEY_CURRENT_USER\Software\Microsoft\Office\15.0\"
        arrCurOfficeTrustVersions(2) = "HKEY_CURRENT_USER\Software\Microsoft\Office\14.0\"
        arrCurOfficeTrustVersions(3) = "HKEY_CURRENT_USER\Software\Microsoft\Office\12.0\"
        arrCurOfficeTrustVersions(4) = "HKEY_CURRENT_USER\Software\Microsoft\Office\11.0\"
        arrCurOfficeTrustVersions(5) = "HKEY_CURRENT_USER\Software\Microsoft\Office\17.0\"
        arrCurOfficeTrustVersions(6) = "HKEY_CURRENT_USER\Software\Microsoft\Office\18.0\"


        For i = 0 To 6
            Try
                ' OpenSubKey needs a path relative to HKCU, so the hive prefix is stripped. An
                ' absent version gives Nothing and is skipped, and any write error is swallowed so
                ' the remaining versions are still tried.
                If hkcu.OpenSubKey(Replace(arrCurOfficeTrustVersions(i), "HKEY_CURRENT_USER\", "")) IsNot Nothing Then
                    arrCurOfficeTrustVersions(i) = arrCurOfficeTrustVersions(i) & "Excel\Security\Trusted Locations\VelleNix\"
                    objShell.RegWrite(arrCurOfficeTrustVersions(i) & "path", Application.StartupPath & "\", "REG_SZ")
                    objShell.RegWrite(arrCurOfficeTrustVersions(i) & "Description", "2", "REG_SZ")
                    objShell.RegWrite(arrCurOfficeTrustVersions(i) & "AllowSubFolders", "1", "REG_DWORD")
                End If
            Catch ex As Exception
            End Try
        Next

        objShell = Nothing

    End Sub

    Public Property CurrentVersion As String
        Get
            Dim tmpRegistry As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
            ' GetValue gives Nothing when the value is absent; after first-run setup it returns
            ' "2", the text SetValue made from the Double 2.0.
            Dim tmpRegValue As String = tmpRegistry.GetValue("CurrentVersion")
            tmpRegistry.Close()
            Return tmpRegValue
        End Get
        Set(ByVal Value As String)
            ' CreateSubKey creates the key if missing; the value is written as a REG_SZ string.
            With Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
                .SetValue("CurrentVersion", Value, RegistryValueKind.String)
            End With
        End Set
    End Property

    Public Property NewVersion As String
        Get
            Dim tmpRegistry As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
            Dim tmpRegValue As String = tmpRegistry.GetValue("NewVersion")
            tmpRegistry.Close()
            Return tmpRegValue
        End Get
        Set(ByVal Value As String)
            With Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
                .SetValue("NewVersion", Value, RegistryValueKind.String)
            End With
        End Set
    End Property

    ''' <summary>
    ''' Removes one named value from the BackUp key; a name that isn't there makes DeleteValue
    ''' throw, and the empty Catch ignores it.
    ''' </summary>
    Public Sub deleteRecent(key As String)
        Try
            Dim BACKreg As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\BackUp")
            BACKreg.DeleteValue(key)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the BackUp key with 120 values, key-1 to key-120, each holding the same fixed record
    ''' of &lt;-&gt; separated fields and overwriting any value with that name.
    ''' </summary>
    Public Sub testdata()
        Dim BACKreg As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\BackUp")
        Dim dataStr As String

        dataStr = " DATEMODIFIED:8/3/2024 5:44:50 PM<->JRJNO:DOE-11-8/3/2024<->PROJECT:<->DATE:8/3/2024 5:31:39 PM<->SURVEYOR:JOHN DOE - 0700000000<->PHONE:0700000000<->SUPERVISOR:JANE ROE<->INSTRUMENT:TOPCON211D<->MUTATION:<->OWNER:<->LOCATION:<->INDEX:KASANDA<->ANGULARMISC:2.52999997138977<->LINEARMISC:19141<->SETUP:False,False,False,False,2,5,8,7,7,5,True,AN INDEX DIAGRAM SHOWINGA SUBDIVISION OF PLOT89 ON BLOCK110,21,False,False,SURVNET,13311,0,0,DOE-11-8/3/2024,<->CONTROL:,,,<->CONTROL:,,,<->CONTROL:,,,<->CONTROL:,,,<->CONTROL:,,,<->CONTROL:,,,<->EXTRA:,,#<->"
        For i = 1 To 120
            BACKreg.SetValue("key-" & i, dataStr)
        Next
    End Sub

    Public ReadOnly Property MaxTokens As Integer
        Get
            Dim tmpRegistry As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
            ' The DWORD stored at first run comes back as an Integer, is turned into text for
            ' Integer.Parse and parsed again, so 30 returns 30; if the value is missing,
            ' Integer.Parse receives Nothing and throws.
            Dim tmpRegValue As Integer = Integer.Parse(tmpRegistry.GetValue("MaxTokens"))
            Return tmpRegValue
        End Get
    End Property

    Public ReadOnly Property Tokens As Integer
        Get
            Dim tmpRegistry As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
            ' Parsed the same way as MaxTokens, giving 20 after first-run setup.
            Dim tmpRegValue As Integer = Integer.Parse(tmpRegistry.GetValue("Tokens"))
            Return tmpRegValue
        End Get
    End Property

    Public ReadOnly Property versionUrl As String
        Get
            Dim tmpRegistry As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
            ' Returns Nothing when the value is absent; there is no parsing, so a missing value
            ' does not throw.
            Dim tmpRegValue As String = tmpRegistry.GetValue("versionUrl")
            Return tmpRegValue
        End Get
    End Property

    Public ReadOnly Property backUpUrl As String
        Get
            Dim tmpRegistry As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
            Dim tmpRegValue As String = tmpRegistry.GetValue("backUpUrl")
            Return tmpRegValue
        End Get
    End Property

    Public Property FirstRun As Boolean
        Get
            Try
                Dim tmpRegistry As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
                ' SetValue stores the Boolean as the text True or False, which Boolean.Parse reads
                ' back.
                Dim tmpRegData As Boolean = Boolean.Parse(tmpRegistry.GetValue("FirstRun"))
                Return tmpRegData
            Catch ex As Exception
                ' A missing or unreadable value counts as a first run, so this reports True until
                ' something stores False.
                Return True
            End Try
        End Get
        Set(ByVal Value As Boolean)
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
            key.SetValue("FirstRun", Value)
        End Set
    End Property

    ''' <summary>
    ''' Overwrites each listed value with the defaults above: the integers are stored as DWORDs, the
    ''' Doubles as text such as "2", and FileHandler as an empty string.
    ''' </summary>
    Public Sub writeFirstRunRegSettings()
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
        key.SetValue("FileHandler", "")
        key.SetValue("CurrentVersion", CurVersion)
        key.SetValue("MaxTokens", MaxTokensA)
        key.SetValue("Tokens", TokensA)
        key.SetValue("versionUrl", versionUrlA)
        key.SetValue("backUpUrl", backUpUrlA)
        key.SetValue("NewVersion", NewVersionA)
    End Sub

End Module
