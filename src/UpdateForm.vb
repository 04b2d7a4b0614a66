' Windows Forms window whose constructor does nothing but call InitializeComponent.
Partial Friend Class UpdateForm
    Inherits Form
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
