Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl


End Class
