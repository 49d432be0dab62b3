<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblDtrActiveHighA = New System.Windows.Forms.Label()
        Me.lblDtrActiveLowA = New System.Windows.Forms.Label()
        Me.lblRtsActiveHighA = New System.Windows.Forms.Label()
        Me.lblRtsActiveLowA = New System.Windows.Forms.Label()
        Me.txtDtrHighA = New System.Windows.Forms.TextBox()
        Me.txtDtrLowA = New System.Windows.Forms.TextBox()
        Me.txtRtsHighA = New System.Windows.Forms.TextBox()
        Me.txtRtsLowA = New System.Windows.Forms.TextBox()
        Me.btnSet = New System.Windows.Forms.Button()
        Me.btnDefaultsA = New System.Windows.Forms.Button()
        Me.btnDefaultsB = New System.Windows.Forms.Button()
        Me.txtRtsLowB = New System.Windows.Forms.TextBox()
        Me.txtRtsHighB = New System.Windows.Forms.TextBox()
        Me.txtDtrLowB = New System.Windows.Forms.TextBox()
        Me.txtDtrHighB = New System.Windows.Forms.TextBox()
        Me.lblRtsActiveLowB = New System.Windows.Forms.Label()
        Me.lblRtsActiveHighB = New System.Windows.Forms.Label()
        Me.lblDtrActiveLowB = New System.Windows.Forms.Label()
        Me.lblDtrActiveHighB = New System.Windows.Forms.Label()
        Me.lblPortA = New System.Windows.Forms.Label()
        Me.lblPortB = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblDtrActiveHighA
        '
        Me.lblDtrActiveHighA.AutoSize = True
        Me.lblDtrActiveHighA.Location = New System.Drawing.Point(12, 35)
        Me.lblDtrActiveHighA.Name = "lblDtrActiveHighA"
        Me.lblDtrActiveHighA.Size = New System.Drawing.Size(178, 13)
        Me.lblDtrActiveHighA.TabIndex = 0
        Me.lblDtrActiveHighA.Text = "Enter text when DTR is Active High:"
        '
        'lblDtrActiveLowA
        '
        Me.lblDtrActiveLowA.AutoSize = True
        Me.lblDtrActiveLowA.Location = New System.Drawing.Point(13, 85)
        Me.lblDtrActiveLowA.Name = "lblDtrActiveLowA"
        Me.lblDtrActiveLowA.Size = New System.Drawing.Size(176, 13)
        Me.lblDtrActiveLowA.TabIndex = 1
        Me.lblDtrActiveLowA.Text = "Enter text when DTR is Active Low:"
        '
        'lblRtsActiveHighA
        '
        Me.lblRtsActiveHighA.AutoSize = True
        Me.lblRtsActiveHighA.Location = New System.Drawing.Point(13, 142)
        Me.lblRtsActiveHighA.Name = "lblRtsActiveHighA"
        Me.lblRtsActiveHighA.Size = New System.Drawing.Size(177, 13)
        Me.lblRtsActiveHighA.TabIndex = 2
        Me.lblRtsActiveHighA.Text = "Enter text when RTS is Active High:"
        '
        'lblRtsActiveLowA
        '
        Me.lblRtsActiveLowA.AutoSize = True
        Me.lblRtsActiveLowA.Location = New System.Drawing.Point(13, 197)
        Me.lblRtsActiveLowA.Name = "lblRtsActiveLowA"
        Me.lblRtsActiveLowA.Size = New System.Drawing.Size(175, 13)
        Me.lblRtsActiveLowA.TabIndex = 3
        Me.lblRtsActiveLowA.Text = "Enter text when RTS is Active Low:"
        '
        'txtDtrHighA
        '
        Me.txtDtrHighA.Location = New System.Drawing.Point(15, 56)
        Me.txtDtrHighA.MaxLength = 28
        Me.txtDtrHighA.Name = "txtDtrHighA"
        Me.txtDtrHighA.Size = New System.Drawing.Size(173, 20)
        Me.txtDtrHighA.TabIndex = 0
        '
        'txtDtrLowA
        '
        Me.txtDtrLowA.Location = New System.Drawing.Point(15, 107)
        Me.txtDtrLowA.MaxLength = 28
        Me.txtDtrLowA.Name = "txtDtrLowA"
        Me.txtDtrLowA.Size = New System.Drawing.Size(173, 20)
        Me.txtDtrLowA.TabIndex = 1
        '
        'txtRtsHighA
        '
        Me.txtRtsHighA.Location = New System.Drawing.Point(15, 164)
        Me.txtRtsHighA.MaxLength = 28
        Me.txtRtsHighA.Name = "txtRtsHighA"
        Me.txtRtsHighA.Size = New System.Drawing.Size(173, 20)
        Me.txtRtsHighA.TabIndex = 2
        '
        'txtRtsLowA
        '
        Me.txtRtsLowA.Location = New System.Drawing.Point(15, 219)
        Me.txtRtsLowA.MaxLength = 28
        Me.txtRtsLowA.Name = "txtRtsLowA"
        Me.txtRtsLowA.Size = New System.Drawing.Size(173, 20)
        Me.txtRtsLowA.TabIndex = 3
        '
        'btnSet
        '
        Me.btnSet.Location = New System.Drawing.Point(163, 284)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(93, 23)
        Me.btnSet.TabIndex = 10
        Me.btnSet.Text = "Save and Exit"
        Me.btnSet.UseVisualStyleBackColor = True
        '
        'btnDefaultsA
        '
        Me.btnDefaultsA.Location = New System.Drawing.Point(51, 254)
        Me.btnDefaultsA.Name = "btnDefaultsA"
        Me.btnDefaultsA.Size = New System.Drawing.Size(101, 23)
        Me.btnDefaultsA.TabIndex = 4
        Me.btnDefaultsA.Text = "Reset to Defaults"
        Me.btnDefaultsA.UseVisualStyleBackColor = True
        '
        'btnDefaultsB
        '
        Me.btnDefaultsB.Location = New System.Drawing.Point(260, 254)
        Me.btnDefaultsB.Name = "btnDefaultsB"
        Me.btnDefaultsB.Size = New System.Drawing.Size(101, 23)
        Me.btnDefaultsB.TabIndex = 9
        Me.btnDefaultsB.Text = "Reset to Defaults"
        Me.btnDefaultsB.UseVisualStyleBackColor = True
        '
        'txtRtsLowB
        '
        Me.txtRtsLowB.Location = New System.Drawing.Point(224, 219)
        Me.txtRtsLowB.MaxLength = 28
        Me.txtRtsLowB.Name = "txtRtsLowB"
        Me.txtRtsLowB.Size = New System.Drawing.Size(173, 20)
        Me.txtRtsLowB.TabIndex = 8
        '
        'txtRtsHighB
        '
        Me.txtRtsHighB.Location = New System.Drawing.Point(224, 164)
        Me.txtRtsHighB.MaxLength = 28
        Me.txtRtsHighB.Name = "txtRtsHighB"
        Me.txtRtsHighB.Size = New System.Drawing.Size(173, 20)
        Me.txtRtsHighB.TabIndex = 7
        '
        'txtDtrLowB
        '
        Me.txtDtrLowB.Location = New System.Drawing.Point(224, 107)
        Me.txtDtrLowB.MaxLength = 28
        Me.txtDtrLowB.Name = "txtDtrLowB"
        Me.txtDtrLowB.Size = New System.Drawing.Size(173, 20)
        Me.txtDtrLowB.TabIndex = 6
        '
        'txtDtrHighB
        '
        Me.txtDtrHighB.Location = New System.Drawing.Point(224, 56)
        Me.txtDtrHighB.MaxLength = 28
        Me.txtDtrHighB.Name = "txtDtrHighB"
        Me.txtDtrHighB.Size = New System.Drawing.Size(173, 20)
        Me.txtDtrHighB.TabIndex = 5
        '
        'lblRtsActiveLowB
        '
        Me.lblRtsActiveLowB.AutoSize = True
        Me.lblRtsActiveLowB.Location = New System.Drawing.Point(222, 197)
        Me.lblRtsActiveLowB.Name = "lblRtsActiveLowB"
        Me.lblRtsActiveLowB.Size = New System.Drawing.Size(175, 13)
        Me.lblRtsActiveLowB.TabIndex = 13
        Me.lblRtsActiveLowB.Text = "Enter text when RTS is Active Low:"
        '
        'lblRtsActiveHighB
        '
        Me.lblRtsActiveHighB.AutoSize = True
        Me.lblRtsActiveHighB.Location = New System.Drawing.Point(222, 142)
        Me.lblRtsActiveHighB.Name = "lblRtsActiveHighB"
        Me.lblRtsActiveHighB.Size = New System.Drawing.Size(177, 13)
        Me.lblRtsActiveHighB.TabIndex = 12
        Me.lblRtsActiveHighB.Text = "Enter text when RTS is Active High:"
        '
        'lblDtrActiveLowB
        '
        Me.lblDtrActiveLowB.AutoSize = True
        Me.lblDtrActiveLowB.Location = New System.Drawing.Point(222, 85)
        Me.lblDtrActiveLowB.Name = "lblDtrActiveLowB"
        Me.lblDtrActiveLowB.Size = New System.Drawing.Size(176, 13)
        Me.lblDtrActiveLowB.TabIndex = 11
        Me.lblDtrActiveLowB.Text = "Enter text when DTR is Active Low:"
        '
        'lblDtrActiveHighB
        '
        Me.lblDtrActiveHighB.AutoSize = True
        Me.lblDtrActiveHighB.Location = New System.Drawing.Point(221, 35)
        Me.lblDtrActiveHighB.Name = "lblDtrActiveHighB"
        Me.lblDtrActiveHighB.Size = New System.Drawing.Size(178, 13)
        Me.lblDtrActiveHighB.TabIndex = 10
        Me.lblDtrActiveHighB.Text = "Enter text when DTR is Active High:"
        '
        'lblPortA
        '
        Me.lblPortA.AutoSize = True
        Me.lblPortA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortA.Location = New System.Drawing.Point(48, 9)
        Me.lblPortA.Name = "lblPortA"
        Me.lblPortA.Size = New System.Drawing.Size(101, 16)
        Me.lblPortA.TabIndex = 19
        Me.lblPortA.Text = "Port A Labels"
        '
        'lblPortB
        '
        Me.lblPortB.AutoSize = True
        Me.lblPortB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortB.Location = New System.Drawing.Point(257, 9)
        Me.lblPortB.Name = "lblPortB"
        Me.lblPortB.Size = New System.Drawing.Size(101, 16)
        Me.lblPortB.TabIndex = 20
        Me.lblPortB.Text = "Port B Labels"
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 319)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPortB)
        Me.Controls.Add(Me.lblPortA)
        Me.Controls.Add(Me.btnDefaultsB)
        Me.Controls.Add(Me.txtRtsLowB)
        Me.Controls.Add(Me.txtRtsHighB)
        Me.Controls.Add(Me.txtDtrLowB)
        Me.Controls.Add(Me.txtDtrHighB)
        Me.Controls.Add(Me.lblRtsActiveLowB)
        Me.Controls.Add(Me.lblRtsActiveHighB)
        Me.Controls.Add(Me.lblDtrActiveLowB)
        Me.Controls.Add(Me.lblDtrActiveHighB)
        Me.Controls.Add(Me.btnDefaultsA)
        Me.Controls.Add(Me.btnSet)
        Me.Controls.Add(Me.txtRtsLowA)
        Me.Controls.Add(Me.txtRtsHighA)
        Me.Controls.Add(Me.txtDtrLowA)
        Me.Controls.Add(Me.txtDtrHighA)
        Me.Controls.Add(Me.lblRtsActiveLowA)
        Me.Controls.Add(Me.lblRtsActiveHighA)
        Me.Controls.Add(Me.lblDtrActiveLowA)
        Me.Controls.Add(Me.lblDtrActiveHighA)
        Me.Name = "frmSetup"
        Me.Text = "Setup Custom Labels..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDtrActiveHighA As Label
    Friend WithEvents lblDtrActiveLowA As Label
    Friend WithEvents lblRtsActiveHighA As Label
    Friend WithEvents lblRtsActiveLowA As Label
    Friend WithEvents txtDtrHighA As TextBox
    Friend WithEvents txtDtrLowA As TextBox
    Friend WithEvents txtRtsHighA As TextBox
    Friend WithEvents txtRtsLowA As TextBox
    Friend WithEvents btnSet As Button
    Friend WithEvents btnDefaultsA As Button
    Friend WithEvents btnDefaultsB As Button
    Friend WithEvents txtRtsLowB As TextBox
    Friend WithEvents txtRtsHighB As TextBox
    Friend WithEvents txtDtrLowB As TextBox
    Friend WithEvents txtDtrHighB As TextBox
    Friend WithEvents lblRtsActiveLowB As Label
    Friend WithEvents lblRtsActiveHighB As Label
    Friend WithEvents lblDtrActiveLowB As Label
    Friend WithEvents lblDtrActiveHighB As Label
    Friend WithEvents lblPortA As Label
    Friend WithEvents lblPortB As Label
End Class
