Partial Public Class frmMatrixDistance

    Inherits System.Windows.Forms.Form

End Class
