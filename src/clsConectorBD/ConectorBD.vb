' Declares an empty ConectorBD class inside the clsConectorBD namespace.
Namespace clsConectorBD
Class ConectorBD

End Class
End Namespace
