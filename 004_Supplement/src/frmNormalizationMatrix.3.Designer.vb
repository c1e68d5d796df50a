Partial Class frmNormalizationMatrix
    Inherits System.Windows.Forms.Form

End Class
