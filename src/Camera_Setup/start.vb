' Declares the start class, which adds no members or behavior here.
Namespace Camera_Setup
Public Class start

End Class
End Namespace
