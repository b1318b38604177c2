Imports System.IO
Imports ACT.UI

Public Class Extend

    <STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(My.Forms.Extend)
    End Sub

    ' Simple constructor that calls procedure to initialize the control.
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub MainButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainButton.Click

        Dim frmPW As New frmPassword
        Me.Hide()
        ' ShowDialog blocks until the password form closes, so PasswordBox is read only after the
        ' user submits or closes it.
        frmPW.ShowDialog()

        Dim mypw As String = "nattisvenfelt"
        Dim deleteDate As Date = #5/31/2020#

        ' The comparison is exact and case-sensitive. Every path through this handler ends the
        ' process with End.
        If frmPW.PasswordBox.Text <> mypw.ToString Then
            MessageBox.Show("パスワードが一致しません。")
            End
        End If

        ' deleteDate is midnight at the start of that day, so deletion runs only up to the day
        ' before.
        If Now < deleteDate Then
            Try
                ' GetDirs has to run first, because the paths below are built from
                ' strApplicationData.
                MyDirectories.GetDirs()
                If Directory.Exists(MyVariables.strApplicationData & "\ExtendDRARINIX\") Then
                    ' Deletes recursively. If any delete throws, the remaining folders are not
                    ' attempted and one generic message is shown.
                    Directory.Delete(MyVariables.strApplicationData & "\ExtendDRARINIX\", True)
                End If
                If Directory.Exists(MyVariables.strApplicationData & "\ExtendDRARINIXMonthly\") Then
                    Directory.Delete(MyVariables.strApplicationData & "\ExtendDRARINIXMonthly\", True)
                End If
                If Directory.Exists(MyVariables.strApplicationData & "\ExtendDRARINIXMonthlyICPU\") Then
                    Directory.Delete(MyVariables.strApplicationData & "\ExtendDRARINIXMonthlyICPU\", True)
                End If
                If Directory.Exists(MyVariables.strApplicationData & "\ExtendDRARINIXMonthlyJKK\") Then
                    Directory.Delete(MyVariables.strApplicationData & "\ExtendDRARINIXMonthlyJKK\", True)
                End If
            Catch ex As Exception
                MessageBox.Show("処理中にエラーが発生しました。")
            End Try
        Else
            MessageBox.Show("システムの期限が切れています。")
        End If
        End
    End Sub

    Private Sub Extend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class

Public Class MyDirectories
    Public Shared Sub GetDirs()
        Try
            MyVariables.strApplicationData = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Catch ex As Exception
            MessageBox.Show("AppData Folder Not Found" & ex.ToString)
        End Try
    End Sub
    Public Shared Sub GetACTDirs()
        Dim regKey As Microsoft.Win32.RegistryKey = Nothing
        Try
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\\ACT\\Connect", True)
            MyVariables.strACTDatabaseDir = CStr(regKey.GetValue("DatabasePath"))
            ' Drops the last four characters and appends "Data": "C:\DB\Demo.pad" gives
            ' "C:\DB\DemoData". A missing value or one under four characters makes Mid throw, and
            ' the Catch below reports it.
            MyVariables.strACTDatabaseDir = Mid(MyVariables.strACTDatabaseDir, 1, Len(MyVariables.strACTDatabaseDir) - 4) & "Data"
            MyVariables.strACTPadfileDir = CStr(regKey.GetValue("DatabasePath"))
            ' Mid counts from 1, so a length equal to the 0-based index of the last backslash
            ' keeps everything before it: "C:\DB\Demo.pad" gives "C:\DB". With no backslash the
            ' length is -1 and Mid throws.
            MyVariables.strACTPadfileDir = Mid(MyVariables.strACTPadfileDir, 1, MyVariables.strACTPadfileDir.LastIndexOf("\"))
            MyVariables.strACTAttachmentsDir = MyVariables.strACTDatabaseDir & "\Attachments"
            MyVariables.strACTBackupDir = MyVariables.strACTDatabaseDir & "\Backups"
            MyVariables.strACTLayoutsDir = MyVariables.strACTDatabaseDir & "\Layouts"
            MyVariables.strACTQueriesDir = MyVariables.strACTDatabaseDir & "\Queries"
            MyVariables.strACTReportsDir = MyVariables.strACTDatabaseDir & "\Reports"
            MyVariables.strACTTemplatesDir = MyVariables.strACTDatabaseDir & "\Templates"
            MyVariables.strACTInstallPath = GetInstallPath()
        Catch ex As Exception
            MessageBox.Show("ACT! Data Directory Not Found" & ex.ToString)
        Finally
            If Not (regKey Is Nothing) Then regKey.Close()
        End Try
    End Sub

    Public Shared Function GetInstallPath() As String
        Const SubKey As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall"
        Dim InstallPath As String
        ' Opened read-only. Returns an empty string when the key or its InstallPath value is
        ' missing.
        Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(SubKey, False)
        InstallPath = String.Empty
        If Not (regKey Is Nothing) Then
            InstallPath = CStr(regKey.GetValue("InstallPath", ""))
            regKey.Close()
        End If
        Return InstallPath
    End Function

End Class
