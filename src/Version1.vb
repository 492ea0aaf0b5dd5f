Partial Public Class Version1
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Button

    Public Sub New()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.ButtonClose = New System.Windows.Forms.Button()
        ' AutoSize lets the label widen to fit the product name and version text, whose length
        ' comes from the assembly.
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Location = New System.Drawing.Point(12, 12)
        Me.LabelVersion.Text = Application.ProductName & "  Version " & Application.ProductVersion
        Me.ButtonClose.Location = New System.Drawing.Point(12, 44)
        Me.ButtonClose.Text = "OK"
        ' At the default 23-pixel button height, the button ends at y 67, inside the 80-pixel
        ' client height.
        Me.ClientSize = New System.Drawing.Size(260, 80)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.ButtonClose)
        Me.Text = "Version"
    End Sub

    ''' <summary>
    ''' The OK button only closes this window.
    ''' </summary>
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

End Class
