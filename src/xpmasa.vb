''' <summary>
''' Declares a public class whose body here holds no fields or methods.
''' </summary>
Public Class xpmasa

End Class
