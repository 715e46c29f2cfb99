<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StarsLevel
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.StarLevel = New DevExpress.XtraEditors.SpinEdit
        Me.PicStar = New DevExpress.XtraEditors.PictureEdit
        CType(Me.StarLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StarLevel
        '
        Me.StarLevel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.StarLevel.EditValue = CType(0, Decimal)
        Me.StarLevel.Location = New System.Drawing.Point(0, 0)
        Me.StarLevel.Name = "StarLevel"
        Me.StarLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.StarLevel.Properties.IsFloatValue = False
        Me.StarLevel.Properties.Mask.EditMask = "N00"
        Me.StarLevel.Properties.MaxValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.StarLevel.Properties.NullText = "0"
        Me.StarLevel.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.StarLevel.Size = New System.Drawing.Size(130, 21)
        Me.StarLevel.TabIndex = 4
        '
        'PicStar
        '
        Me.PicStar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PicStar.EditValue = My.Resources.Resources.Stars0
        Me.PicStar.Location = New System.Drawing.Point(2, 1)
        Me.PicStar.MaximumSize = New System.Drawing.Size(9999, 21)
        Me.PicStar.Name = "PicStar"
        Me.PicStar.Properties.AllowFocused = False
        Me.PicStar.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.PicStar.Properties.Appearance.Options.UseBackColor = True
        Me.PicStar.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PicStar.Properties.NullText = " "
        Me.PicStar.Properties.PictureAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.PicStar.Properties.ReadOnly = True
        Me.PicStar.Properties.ShowMenu = False
        Me.PicStar.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PicStar.Size = New System.Drawing.Size(90, 19)
        Me.PicStar.TabIndex = 3
        '
        'StarsLevel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PicStar)
        Me.Controls.Add(Me.StarLevel)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "StarsLevel"
        Me.Size = New System.Drawing.Size(130, 21)
        CType(Me.StarLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicStar As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents StarLevel As DevExpress.XtraEditors.SpinEdit

End Class
