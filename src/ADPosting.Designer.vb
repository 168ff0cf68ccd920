<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ADPosting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ADPosting))
        Me.Cntr = New System.Windows.Forms.Panel()
        Me.PanelDate = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.newpostdate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.postdate = New System.Windows.Forms.DateTimePicker()
        Me.cmdRecalc = New System.Windows.Forms.Button()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdExt = New System.Windows.Forms.Button()
        Me.Cntr.SuspendLayout()
        Me.PanelDate.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cntr
        '
        Me.Cntr.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Cntr.Controls.Add(Me.PanelDate)
        Me.Cntr.Controls.Add(Me.cmdRecalc)
        Me.Cntr.Location = New System.Drawing.Point(6, 6)
        Me.Cntr.Name = "Cntr"
        Me.Cntr.Size = New System.Drawing.Size(546, 303)
        Me.Cntr.TabIndex = 3
        '
        'PanelDate
        '
        Me.PanelDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDate.Controls.Add(Me.Label2)
        Me.PanelDate.Controls.Add(Me.newpostdate)
        Me.PanelDate.Controls.Add(Me.Label1)
        Me.PanelDate.Controls.Add(Me.postdate)
        Me.PanelDate.Location = New System.Drawing.Point(62, 101)
        Me.PanelDate.Name = "PanelDate"
        Me.PanelDate.Size = New System.Drawing.Size(425, 52)
        Me.PanelDate.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(207, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "New Post Date"
        '
        'newpostdate
        '
        Me.newpostdate.CustomFormat = "dd/MMM/yyyy"
        Me.newpostdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.newpostdate.Location = New System.Drawing.Point(289, 16)
        Me.newpostdate.Name = "newpostdate"
        Me.newpostdate.Size = New System.Drawing.Size(112, 20)
        Me.newpostdate.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "Last Post Date"
        '
        'postdate
        '
        Me.postdate.CustomFormat = "dd/MMM/yyyy"
        Me.postdate.Enabled = False
        Me.postdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.postdate.Location = New System.Drawing.Point(90, 16)
        Me.postdate.Name = "postdate"
        Me.postdate.Size = New System.Drawing.Size(111, 20)
        Me.postdate.TabIndex = 6
        '
        'cmdRecalc
        '
        Me.cmdRecalc.Image = CType(resources.GetObject("cmdRecalc.Image"), System.Drawing.Image)
        Me.cmdRecalc.Location = New System.Drawing.Point(215, 235)
        Me.cmdRecalc.Name = "cmdRecalc"
        Me.cmdRecalc.Size = New System.Drawing.Size(118, 51)
        Me.cmdRecalc.TabIndex = 4
        Me.cmdRecalc.Text = "Post"
        Me.cmdRecalc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRecalc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRecalc.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 370)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(554, 25)
        Me.ToolStrip2.TabIndex = 381
        Me.ToolStrip2.TabStop = True
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel4.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripLabel4.LinkColor = System.Drawing.Color.Navy
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(28, 22)
        Me.ToolStripLabel4.Text = "Rel."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.Controls.Add(Me.cmdExt)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 311)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(554, 59)
        Me.Panel1.TabIndex = 382
        '
        'cmdExt
        '
        Me.cmdExt.Image = CType(resources.GetObject("cmdExt.Image"), System.Drawing.Image)
        Me.cmdExt.Location = New System.Drawing.Point(503, 3)
        Me.cmdExt.Name = "cmdExt"
        Me.cmdExt.Size = New System.Drawing.Size(49, 51)
        Me.cmdExt.TabIndex = 10
        Me.cmdExt.Text = "&Close"
        Me.cmdExt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdExt.UseVisualStyleBackColor = True
        '
        'ADPosting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 395)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.Cntr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ADPosting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Post Period"
        Me.Cntr.ResumeLayout(False)
        Me.PanelDate.ResumeLayout(False)
        Me.PanelDate.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cntr As System.Windows.Forms.Panel
    Friend WithEvents cmdRecalc As System.Windows.Forms.Button
    Friend WithEvents PanelDate As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents newpostdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents postdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdExt As System.Windows.Forms.Button
End Class
