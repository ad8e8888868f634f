''' <summary>The date box of the web order list; the same as Tbtextbox.</summary>
Public Class TbTarih
    Inherits Tbtextbox
End Class
