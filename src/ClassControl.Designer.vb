Partial Class ClassControl
    Inherits System.Windows.Forms.UserControl

    Public Overridable Sub InitializeComponent()

    End Sub
End Class
