' Stand-in for the runtime library UserDefault.dll, which can't be had here: the code that the
' compiler writes (Def\Default.ass) imports UserDefault and creates one cUserDefault, nothing more.
Namespace Global.UserDefault
    Public Class cUserDefault
    End Class
End Namespace
