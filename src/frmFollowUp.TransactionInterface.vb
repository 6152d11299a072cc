Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

End Class
