Partial Class frmSinseisyoMaintenance
    Inherits System.Windows.Forms.Form

End Class
