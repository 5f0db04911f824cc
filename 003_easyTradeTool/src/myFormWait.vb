' Declares the myFormWait class, whose body here has no members.
Namespace easyTradeTool
Public Class myFormWait

End Class
End Namespace
