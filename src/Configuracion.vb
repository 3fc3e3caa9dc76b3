' Auto-property holder grouping a clsPaths instance with the Correo settings: host, DirCorreo,
' Integer port, password and Direcciones.
Option Strict On
Option Explicit On

Public Class Configuracion
    Public Property Paths() As clsPaths
    Public Property HostCorreo() As String
    Public Property DirCorreo() As String
    Public Property PuertoCorreo() As Integer
    Public Property PassCorreo() As String
    Public Property Direcciones() As String

End Class
