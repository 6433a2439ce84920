<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NotesForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NotesForm))
        Me.tsNOTES = New System.Windows.Forms.ToolStrip()
        Me.tsbNOTES_UNDO = New System.Windows.Forms.ToolStripButton()
        Me.tsbNOTES_REDO = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbNOTES_CUT = New System.Windows.Forms.ToolStripButton()
        Me.tsbNOTES_COPY = New System.Windows.Forms.ToolStripButton()
        Me.tsbNOTES_PAST = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbNOTES_IMAGE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbNOTES_FONT = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbNOTES_ALIGNSX = New System.Windows.Forms.ToolStripButton()
        Me.tsbNOTES_ALIGNCX = New System.Windows.Forms.ToolStripButton()
        Me.tsbNOTES_ALIGNDX = New System.Windows.Forms.ToolStripButton()
        Me.tsbNOTES_ALIGNGX = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbNOTES_POINTS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.FD = New System.Windows.Forms.FontDialog()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rtbNOTES = New EulaRichTextBox()
        Me.btCLOSE = New System.Windows.Forms.Button()
        Me.btPRINT = New System.Windows.Forms.Button()
        Me.lbTITLE = New System.Windows.Forms.Label()
        Me.tsNOTES.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsNOTES
        '
        Me.tsNOTES.AutoSize = False
        Me.tsNOTES.BackColor = System.Drawing.Color.Gainsboro
        Me.tsNOTES.Font = New System.Drawing.Font(CStr(resources.GetObject("tsNOTES.Font")), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsNOTES.GripMargin = New System.Windows.Forms.Padding(0)
        Me.tsNOTES.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNOTES.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsNOTES.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNOTES_UNDO, Me.tsbNOTES_REDO, Me.ToolStripSeparator6, Me.tsbNOTES_CUT, Me.tsbNOTES_COPY, Me.tsbNOTES_PAST, Me.ToolStripSeparator7, Me.tsbNOTES_IMAGE, Me.ToolStripSeparator8, Me.tsbNOTES_FONT, Me.ToolStripSeparator9, Me.tsbNOTES_ALIGNSX, Me.tsbNOTES_ALIGNCX, Me.tsbNOTES_ALIGNDX, Me.tsbNOTES_ALIGNGX, Me.ToolStripSeparator11, Me.tsbNOTES_POINTS, Me.ToolStripSeparator10})
        Me.tsNOTES.Location = New System.Drawing.Point(0, 0)
        Me.tsNOTES.Name = "tsNOTES"
        Me.tsNOTES.Padding = New System.Windows.Forms.Padding(0)
        Me.tsNOTES.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsNOTES.Size = New System.Drawing.Size(499, 26)
        Me.tsNOTES.TabIndex = 5
        Me.tsNOTES.Text = "ToolStrip1"
        '
        'tsbNOTES_UNDO
        '
        Me.tsbNOTES_UNDO.AutoSize = False
        Me.tsbNOTES_UNDO.Image = CType(resources.GetObject("tsbNOTES_UNDO.Image"), System.Drawing.Image)
        Me.tsbNOTES_UNDO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_UNDO.Name = "tsbNOTES_UNDO"
        Me.tsbNOTES_UNDO.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_UNDO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbNOTES_REDO
        '
        Me.tsbNOTES_REDO.AutoSize = False
        Me.tsbNOTES_REDO.Image = CType(resources.GetObject("tsbNOTES_REDO.Image"), System.Drawing.Image)
        Me.tsbNOTES_REDO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_REDO.Name = "tsbNOTES_REDO"
        Me.tsbNOTES_REDO.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_REDO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 26)
        '
        'tsbNOTES_CUT
        '
        Me.tsbNOTES_CUT.AutoSize = False
        Me.tsbNOTES_CUT.Image = CType(resources.GetObject("tsbNOTES_CUT.Image"), System.Drawing.Image)
        Me.tsbNOTES_CUT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_CUT.Name = "tsbNOTES_CUT"
        Me.tsbNOTES_CUT.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_CUT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbNOTES_COPY
        '
        Me.tsbNOTES_COPY.AutoSize = False
        Me.tsbNOTES_COPY.Image = CType(resources.GetObject("tsbNOTES_COPY.Image"), System.Drawing.Image)
        Me.tsbNOTES_COPY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_COPY.Name = "tsbNOTES_COPY"
        Me.tsbNOTES_COPY.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_COPY.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbNOTES_PAST
        '
        Me.tsbNOTES_PAST.AutoSize = False
        Me.tsbNOTES_PAST.Image = CType(resources.GetObject("tsbNOTES_PAST.Image"), System.Drawing.Image)
        Me.tsbNOTES_PAST.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_PAST.Name = "tsbNOTES_PAST"
        Me.tsbNOTES_PAST.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_PAST.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 26)
        '
        'tsbNOTES_IMAGE
        '
        Me.tsbNOTES_IMAGE.AutoSize = False
        Me.tsbNOTES_IMAGE.Image = CType(resources.GetObject("tsbNOTES_IMAGE.Image"), System.Drawing.Image)
        Me.tsbNOTES_IMAGE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_IMAGE.Name = "tsbNOTES_IMAGE"
        Me.tsbNOTES_IMAGE.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_IMAGE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 26)
        '
        'tsbNOTES_FONT
        '
        Me.tsbNOTES_FONT.AutoSize = False
        Me.tsbNOTES_FONT.Image = CType(resources.GetObject("tsbNOTES_FONT.Image"), System.Drawing.Image)
        Me.tsbNOTES_FONT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_FONT.Name = "tsbNOTES_FONT"
        Me.tsbNOTES_FONT.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_FONT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 26)
        '
        'tsbNOTES_ALIGNSX
        '
        Me.tsbNOTES_ALIGNSX.AutoSize = False
        Me.tsbNOTES_ALIGNSX.Image = CType(resources.GetObject("tsbNOTES_ALIGNSX.Image"), System.Drawing.Image)
        Me.tsbNOTES_ALIGNSX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_ALIGNSX.Name = "tsbNOTES_ALIGNSX"
        Me.tsbNOTES_ALIGNSX.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_ALIGNSX.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbNOTES_ALIGNCX
        '
        Me.tsbNOTES_ALIGNCX.AutoSize = False
        Me.tsbNOTES_ALIGNCX.Image = CType(resources.GetObject("tsbNOTES_ALIGNCX.Image"), System.Drawing.Image)
        Me.tsbNOTES_ALIGNCX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_ALIGNCX.Name = "tsbNOTES_ALIGNCX"
        Me.tsbNOTES_ALIGNCX.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_ALIGNCX.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbNOTES_ALIGNDX
        '
        Me.tsbNOTES_ALIGNDX.AutoSize = False
        Me.tsbNOTES_ALIGNDX.Image = CType(resources.GetObject("tsbNOTES_ALIGNDX.Image"), System.Drawing.Image)
        Me.tsbNOTES_ALIGNDX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_ALIGNDX.Name = "tsbNOTES_ALIGNDX"
        Me.tsbNOTES_ALIGNDX.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_ALIGNDX.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbNOTES_ALIGNGX
        '
        Me.tsbNOTES_ALIGNGX.AutoSize = False
        Me.tsbNOTES_ALIGNGX.Image = CType(resources.GetObject("tsbNOTES_ALIGNGX.Image"), System.Drawing.Image)
        Me.tsbNOTES_ALIGNGX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_ALIGNGX.Name = "tsbNOTES_ALIGNGX"
        Me.tsbNOTES_ALIGNGX.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_ALIGNGX.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 26)
        '
        'tsbNOTES_POINTS
        '
        Me.tsbNOTES_POINTS.AutoSize = False
        Me.tsbNOTES_POINTS.Image = CType(resources.GetObject("tsbNOTES_POINTS.Image"), System.Drawing.Image)
        Me.tsbNOTES_POINTS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNOTES_POINTS.Name = "tsbNOTES_POINTS"
        Me.tsbNOTES_POINTS.Size = New System.Drawing.Size(26, 26)
        Me.tsbNOTES_POINTS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 26)
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tsNOTES, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 64)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(499, 284)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rtbNOTES)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(493, 252)
        Me.Panel1.TabIndex = 103
        '
        'rtbNOTES
        '
        Me.rtbNOTES.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbNOTES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbNOTES.Location = New System.Drawing.Point(0, 0)
        Me.rtbNOTES.Margin = New System.Windows.Forms.Padding(0)
        Me.rtbNOTES.Name = "rtbNOTES"
        Me.rtbNOTES.Size = New System.Drawing.Size(491, 250)
        Me.rtbNOTES.TabIndex = 1
        Me.rtbNOTES.Text = ""
        '
        'btCLOSE
        '
        Me.btCLOSE.FlatAppearance.BorderSize = 0
        Me.btCLOSE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCLOSE.Image = CType(resources.GetObject("btCLOSE.Image"), System.Drawing.Image)
        Me.btCLOSE.Location = New System.Drawing.Point(12, 12)
        Me.btCLOSE.Name = "btCLOSE"
        Me.btCLOSE.Size = New System.Drawing.Size(34, 34)
        Me.btCLOSE.TabIndex = 102
        Me.btCLOSE.UseVisualStyleBackColor = True
        '
        'btPRINT
        '
        Me.btPRINT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btPRINT.FlatAppearance.BorderSize = 0
        Me.btPRINT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPRINT.Image = CType(resources.GetObject("btPRINT.Image"), System.Drawing.Image)
        Me.btPRINT.Location = New System.Drawing.Point(477, 12)
        Me.btPRINT.Name = "btPRINT"
        Me.btPRINT.Size = New System.Drawing.Size(34, 34)
        Me.btPRINT.TabIndex = 98
        Me.btPRINT.UseVisualStyleBackColor = True
        Me.btPRINT.Visible = False
        '
        'lbTITLE
        '
        Me.lbTITLE.AutoSize = True
        Me.lbTITLE.Font = New System.Drawing.Font(CType(resources.GetObject("lbTITLE.Font"), String), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTITLE.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbTITLE.Location = New System.Drawing.Point(52, 18)
        Me.lbTITLE.Name = "lbTITLE"
        Me.lbTITLE.Size = New System.Drawing.Size(47, 23)
        Me.lbTITLE.TabIndex = 97
        Me.lbTITLE.Text = "USERS"
        '
        'NotesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(523, 360)
        Me.Controls.Add(Me.btCLOSE)
        Me.Controls.Add(Me.btPRINT)
        Me.Controls.Add(Me.lbTITLE)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font(CType(resources.GetObject("$this.Font"), String), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FRMSHOWNOTE"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "FRMSHOWNOTE"
        Me.tsNOTES.ResumeLayout(False)
        Me.tsNOTES.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsNOTES As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNOTES_UNDO As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNOTES_REDO As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbNOTES_CUT As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNOTES_COPY As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNOTES_PAST As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbNOTES_IMAGE As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbNOTES_FONT As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbNOTES_ALIGNSX As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNOTES_ALIGNCX As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNOTES_ALIGNDX As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNOTES_ALIGNGX As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbNOTES_POINTS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FD As System.Windows.Forms.FontDialog
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rtbNOTES As EulaRichTextBox
    Friend WithEvents btCLOSE As System.Windows.Forms.Button
    Friend WithEvents btPRINT As System.Windows.Forms.Button
    Friend WithEvents lbTITLE As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
