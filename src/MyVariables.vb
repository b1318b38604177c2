Imports ACT.UI
Public Class MyVariables
    ''' <summary>
    ''' Shared fields hold one value for the whole process.
    ''' </summary>
    Public Shared MyACTAPP As ActApplication
    Public Shared strApplicationData As String
    Public Shared strCommonApplicationData As String
    Public Shared strCommonProgramFiles As String
    Public Shared strCookies As String
    Public Shared strDesktop As String
    Public Shared strDesktopDirectory As String
    Public Shared strFavorites As String
    Public Shared strHistory As String
    Public Shared strInternetCache As String
    Public Shared strLocalApplicationData As String
    Public Shared strMyComputer As String
    Public Shared strMyDocuments As String
    Public Shared strMyMusic As String
    Public Shared strMyPictures As String
    Public Shared strPersonal As String
    Public Shared strProgramFiles As String
    Public Shared strPrograms As String
    Public Shared strRecent As String
    Public Shared strSendTo As String
    Public Shared strStartMenu As String
    Public Shared strStartup As String
    Public Shared strSystem As String
    Public Shared strTemplates As String
    ''' <summary>
    ''' These start as String.Empty. The fields without an initializer are Nothing until assigned,
    ''' and concatenating Nothing with a suffix yields just the suffix.
    ''' </summary>
    Public Shared strACTDatabaseDir As String = String.Empty
    Public Shared strACTPadfileDir As String = String.Empty
    Public Shared strACTPadFile As String = String.Empty
    Public Shared strACTUsername As String = String.Empty
    Public Shared strACTPassword As String = String.Empty
    Public Shared strACTInstallPath As String = String.Empty
    ''' <summary>
    ''' These are derived from strACTDatabaseDir and set together by GetACTDirs.
    ''' </summary>
    Public Shared strACTAttachmentsDir As String
    Public Shared strACTBackupDir As String
    Public Shared strACTLayoutsDir As String
    Public Shared strACTQueriesDir As String
    Public Shared strACTReportsDir As String
    Public Shared strACTTemplatesDir As String
    Public Shared blnHaveLoginInfo As Boolean = False
    Public Shared blnIsLoggedOn As Boolean = False
    Public Shared blnHaveConnection As Boolean = False
End Class
