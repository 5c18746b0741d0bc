' Stand-in for the Mmedia multimedia class: Module1 creates one and calls no member of it.
Public Class Mmedia
End Class
