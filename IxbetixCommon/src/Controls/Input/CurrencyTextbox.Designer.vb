Namespace Controls.Input
Partial Class CurrencyTextbox

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'CurrencyTextbox
        '
        Me.ResumeLayout(False)
    End Sub

End Class
End Namespace
