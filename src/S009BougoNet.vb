' Holds no members, and its private constructor blocks instantiation.
Imports Gslsn08.Win.Forms

Public Class S009BougoNet

    Private Sub New()

    End Sub

End Class
