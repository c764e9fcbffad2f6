Partial Class MyMoveLabel
    Inherits System.Windows.Forms.Label

End Class
