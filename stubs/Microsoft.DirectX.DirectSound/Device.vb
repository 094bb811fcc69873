' Stand-in for Managed DirectX's Microsoft.DirectX.DirectSound.dll, which can't be had here. The code
' that the compiler writes (Def\Default.ass) only imports the namespace, and an Imports needs one type in it.
Namespace Global.Microsoft.DirectX.DirectSound
    Public Class Device
    End Class
End Namespace
