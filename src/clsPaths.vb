' Holds the PathReportes string that Configuracion groups under its Paths property.
Option Strict On
Option Explicit On

Public Class clsPaths

    Public Property PathReportes() As String

End Class
