<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectPlatformArchitecture
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then components.Dispose()

                '* Unregister the form's UIPanel
                RemovePanel(upnl32bit)
                RemovePanel(upnl64bit)
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectPlatformArchitecture))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.upnl64bit = New Infragistics.Win.Misc.UltraPanel()
        Me.pic64bit = New System.Windows.Forms.PictureBox()
        Me.lbl64bit = New System.Windows.Forms.Label()
        Me.upnl32bit = New Infragistics.Win.Misc.UltraPanel()
        Me.pic32bit = New System.Windows.Forms.PictureBox()
        Me.lbl32bit = New System.Windows.Forms.Label()
        Me.lblQuestion = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.upnl64bit.ClientArea.SuspendLayout()
        Me.upnl64bit.SuspendLayout()
        CType(Me.pic64bit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.upnl32bit.ClientArea.SuspendLayout()
        Me.upnl32bit.SuspendLayout()
        CType(Me.pic32bit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(279, 9)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 144)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(358, 41)
        Me.Panel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.upnl64bit)
        Me.Panel2.Controls.Add(Me.upnl32bit)
        Me.Panel2.Controls.Add(Me.lblQuestion)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(358, 144)
        Me.Panel2.TabIndex = 3
        '
        'upnl64bit
        '
        Me.upnl64bit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BorderColor = System.Drawing.Color.White
        Me.upnl64bit.Appearance = Appearance2
        Me.upnl64bit.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        '
        'upnl64bit.ClientArea
        '
        Me.upnl64bit.ClientArea.Controls.Add(Me.pic64bit)
        Me.upnl64bit.ClientArea.Controls.Add(Me.lbl64bit)
        Me.upnl64bit.Location = New System.Drawing.Point(16, 86)
        Me.upnl64bit.Name = "upnl64bit"
        Me.upnl64bit.Size = New System.Drawing.Size(325, 44)
        Me.upnl64bit.TabIndex = 6
        '
        'pic64bit
        '
        Me.pic64bit.BackColor = System.Drawing.Color.Transparent
        Me.pic64bit.Image = CType(resources.GetObject("pic64bit.Image"), System.Drawing.Image)
        Me.pic64bit.Location = New System.Drawing.Point(20, 5)
        Me.pic64bit.Name = "pic64bit"
        Me.pic64bit.Size = New System.Drawing.Size(32, 32)
        Me.pic64bit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic64bit.TabIndex = 5
        Me.pic64bit.TabStop = False
        '
        'lbl64bit
        '
        Me.lbl64bit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl64bit.AutoSize = True
        Me.lbl64bit.BackColor = System.Drawing.Color.Transparent
        Me.lbl64bit.Font = New System.Drawing.Font("Segoe UI", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl64bit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lbl64bit.Location = New System.Drawing.Point(58, 10)
        Me.lbl64bit.Name = "lbl64bit"
        Me.lbl64bit.Size = New System.Drawing.Size(178, 21)
        Me.lbl64bit.TabIndex = 0
        Me.lbl64bit.Text = "Install the 64-bit version"
        '
        'upnl32bit
        '
        Me.upnl32bit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BorderColor = System.Drawing.Color.White
        Me.upnl32bit.Appearance = Appearance3
        Me.upnl32bit.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        '
        'upnl32bit.ClientArea
        '
        Me.upnl32bit.ClientArea.Controls.Add(Me.pic32bit)
        Me.upnl32bit.ClientArea.Controls.Add(Me.lbl32bit)
        Me.upnl32bit.Location = New System.Drawing.Point(16, 37)
        Me.upnl32bit.Name = "upnl32bit"
        Me.upnl32bit.Size = New System.Drawing.Size(325, 44)
        Me.upnl32bit.TabIndex = 5
        '
        'pic32bit
        '
        Me.pic32bit.BackColor = System.Drawing.Color.Transparent
        Me.pic32bit.Image = CType(resources.GetObject("pic32bit.Image"), System.Drawing.Image)
        Me.pic32bit.Location = New System.Drawing.Point(20, 5)
        Me.pic32bit.Name = "pic32bit"
        Me.pic32bit.Size = New System.Drawing.Size(32, 32)
        Me.pic32bit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic32bit.TabIndex = 5
        Me.pic32bit.TabStop = False
        '
        'lbl32bit
        '
        Me.lbl32bit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl32bit.AutoSize = True
        Me.lbl32bit.BackColor = System.Drawing.Color.Transparent
        Me.lbl32bit.Font = New System.Drawing.Font("Segoe UI", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl32bit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lbl32bit.Location = New System.Drawing.Point(58, 10)
        Me.lbl32bit.Name = "lbl32bit"
        Me.lbl32bit.Size = New System.Drawing.Size(178, 21)
        Me.lbl32bit.TabIndex = 0
        Me.lbl32bit.Text = "Install the 32-bit version"
        '
        'lblQuestion
        '
        Me.lblQuestion.AutoSize = True
        Me.lblQuestion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuestion.Location = New System.Drawing.Point(13, 13)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(199, 15)
        Me.lblQuestion.TabIndex = 0
        Me.lblQuestion.Text = "Select the version you want to install"
        '
        'SelectPlatformArchitecture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(358, 185)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectPlatformArchitecture"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Launcher"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.upnl64bit.ClientArea.ResumeLayout(False)
        Me.upnl64bit.ClientArea.PerformLayout()
        Me.upnl64bit.ResumeLayout(False)
        CType(Me.pic64bit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.upnl32bit.ClientArea.ResumeLayout(False)
        Me.upnl32bit.ClientArea.PerformLayout()
        Me.upnl32bit.ResumeLayout(False)
        CType(Me.pic32bit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblQuestion As Label
    Friend WithEvents upnl32bit As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lbl32bit As Label
    Friend WithEvents upnl64bit As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents pic64bit As PictureBox
    Friend WithEvents lbl64bit As Label
    Friend WithEvents pic32bit As PictureBox
End Class
