''' <summary>
''' Window shown beside the login once the right user and password are entered.
''' </summary>
Public Class Bienvenido

End Class
