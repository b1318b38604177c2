' Stand-in for ACT.UI.ActApplication of the ACT! SDK. ACT! is a CRM host program that no
' registry serves; the program only declares a field of this type and calls none of its members.
Namespace Global.ACT.UI
    Public Class ActApplication
    End Class
End Namespace
