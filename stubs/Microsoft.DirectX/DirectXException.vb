' Stand-in for Managed DirectX's Microsoft.DirectX.dll, which can't be had here. The code that the
' compiler writes (Def\Default.ass) only imports the namespace, and an Imports needs one type in it.
Namespace Global.Microsoft.DirectX
    Public Class DirectXException
        Inherits System.Exception
    End Class
End Namespace
