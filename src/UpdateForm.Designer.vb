<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdateForm))
        Me.link_diabetu = New System.Windows.Forms.LinkLabel()
        Me.web_mesaj = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'link_diabetu
        '
        Me.link_diabetu.AutoSize = True
        Me.link_diabetu.Location = New System.Drawing.Point(55, 53)
        Me.link_diabetu.Name = "link_diabetu"
        Me.link_diabetu.Size = New System.Drawing.Size(131, 13)
        Me.link_diabetu.TabIndex = 16
        Me.link_diabetu.TabStop = True
        Me.link_diabetu.Text = "Link to UberoidTool Page "
        '
        'web_mesaj
        '
        Me.web_mesaj.Location = New System.Drawing.Point(12, 20)
        Me.web_mesaj.Name = "web_mesaj"
        Me.web_mesaj.Size = New System.Drawing.Size(214, 17)
        Me.web_mesaj.TabIndex = 17
        Me.web_mesaj.Text = "Update"
        Me.web_mesaj.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UpdateForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(236, 84)
        Me.Controls.Add(Me.web_mesaj)
        Me.Controls.Add(Me.link_diabetu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UpdateForm"
        Me.Text = "Check for Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents link_diabetu As System.Windows.Forms.LinkLabel
    Friend WithEvents web_mesaj As System.Windows.Forms.Label

End Class
