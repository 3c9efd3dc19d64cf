Partial Class FrmPrintSetting
    Inherits System.Windows.Forms.Form

End Class
