''' <summary>
''' Declares the public class Buscar; this declaration adds no members.
''' </summary>
Public Class Buscar

End Class
