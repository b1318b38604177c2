Public Class MyDirectoriesTests

    Private Const ConnectKey As String = "Software\ACT\Connect"
    Private Const UninstallKey As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall"

    ' Mono keeps a key that it has read in memory, so each value is written once in this process.
    <Fact>
    Public Sub ActDirsComeFromRegistry()
        Assert.Equal("", MyDirectories.GetInstallPath())
        Using connect As RegistryKey = Registry.CurrentUser.CreateSubKey(ConnectKey), uninstall As RegistryKey = Registry.LocalMachine.CreateSubKey(UninstallKey)
            connect.SetValue("DatabasePath", "C:\DB\Demo.pad")
            uninstall.SetValue("InstallPath", "C:\Program Files\ACT\")
            ' GetACTDirs opens the key under another spelling, which Mono reads from disk.
            connect.Flush()
            Try
                ' GetACTDirs reports a failure in a message box, which would block the test.
                Assert.True(Task.Run(AddressOf MyDirectories.GetACTDirs).Wait(20000))
                Assert.Equal("C:\DB\DemoData", MyVariables.strACTDatabaseDir)
                Assert.Equal("C:\DB", MyVariables.strACTPadfileDir)
                Assert.Equal({"C:\DB\DemoData\Attachments", "C:\DB\DemoData\Backups", "C:\DB\DemoData\Layouts",
                              "C:\DB\DemoData\Queries", "C:\DB\DemoData\Reports", "C:\DB\DemoData\Templates"},
                             {MyVariables.strACTAttachmentsDir, MyVariables.strACTBackupDir, MyVariables.strACTLayoutsDir,
                              MyVariables.strACTQueriesDir, MyVariables.strACTReportsDir, MyVariables.strACTTemplatesDir})
                Assert.Equal("C:\Program Files\ACT\", MyVariables.strACTInstallPath)
            Finally
                connect.DeleteValue("DatabasePath")
                uninstall.DeleteValue("InstallPath")
            End Try
        End Using
    End Sub

End Class
