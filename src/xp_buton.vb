''' <summary>
''' Declares a public class that adds no fields or methods in this declaration.
''' </summary>
Public Class xp_buton

End Class
