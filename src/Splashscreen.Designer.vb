<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Splashscreen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Eula = New System.Windows.Forms.Label()
        Me.btn_Accept = New System.Windows.Forms.Button()
        Me.btn_Decline = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Eula
        '
        Me.lbl_Eula.Location = New System.Drawing.Point(12, 12)
        Me.lbl_Eula.Name = "lbl_Eula"
        Me.lbl_Eula.Size = New System.Drawing.Size(360, 40)
        Me.lbl_Eula.TabIndex = 0
        Me.lbl_Eula.Text = "Do you accept the licence of this LITE version?"
        '
        'btn_Accept
        '
        Me.btn_Accept.Location = New System.Drawing.Point(216, 60)
        Me.btn_Accept.Name = "btn_Accept"
        Me.btn_Accept.Size = New System.Drawing.Size(75, 23)
        Me.btn_Accept.TabIndex = 1
        Me.btn_Accept.Text = "Accept"
        Me.btn_Accept.UseVisualStyleBackColor = True
        '
        'btn_Decline
        '
        Me.btn_Decline.Location = New System.Drawing.Point(297, 60)
        Me.btn_Decline.Name = "btn_Decline"
        Me.btn_Decline.Size = New System.Drawing.Size(75, 23)
        Me.btn_Decline.TabIndex = 2
        Me.btn_Decline.Text = "Decline"
        Me.btn_Decline.UseVisualStyleBackColor = True
        '
        'Splashscreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 95)
        Me.Controls.Add(Me.btn_Decline)
        Me.Controls.Add(Me.btn_Accept)
        Me.Controls.Add(Me.lbl_Eula)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Splashscreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Content-Cataloger"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Eula As System.Windows.Forms.Label
    Friend WithEvents btn_Accept As System.Windows.Forms.Button
    Friend WithEvents btn_Decline As System.Windows.Forms.Button
End Class
