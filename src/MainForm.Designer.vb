<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.StarsLevel1 = New NormeRio.StarsLevel
        Me.SuspendLayout()
        '
        'StarsLevel1
        '
        Me.StarsLevel1.Location = New System.Drawing.Point(12, 12)
        Me.StarsLevel1.Name = "StarsLevel1"
        Me.StarsLevel1.Size = New System.Drawing.Size(130, 21)
        Me.StarsLevel1.TabIndex = 0
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(154, 45)
        Me.Controls.Add(Me.StarsLevel1)
        Me.Name = "MainForm"
        Me.Text = "NormeRio"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StarsLevel1 As NormeRio.StarsLevel

End Class
