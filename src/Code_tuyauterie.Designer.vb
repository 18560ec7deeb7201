<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Code_tuyauterie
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Code_tuyauterie))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.OK = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.aide_zone = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.listbox_ELS_RCCM = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.listbox_ELS_CODETI = New System.Windows.Forms.ListBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        CType(Me.aide_zone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(419, 52)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Code"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Items.AddRange(New Object() {"aucun", "RCC-M", "CODETI"})
        Me.ListBox1.Location = New System.Drawing.Point(50, 90)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(60, 56)
        Me.ListBox1.TabIndex = 7
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(554, 302)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 8
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(186, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Contrainte admissible"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Items.AddRange(New Object() {"f1", "f2", "f3"})
        Me.ListBox2.Location = New System.Drawing.Point(298, 90)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(32, 56)
        Me.ListBox2.TabIndex = 10
        '
        'aide_zone
        '
        Me.aide_zone.Image = My.Resources.Resources.aide2
        Me.aide_zone.Location = New System.Drawing.Point(345, 102)
        Me.aide_zone.Name = "aide_zone"
        Me.aide_zone.Size = New System.Drawing.Size(18, 20)
        Me.aide_zone.TabIndex = 70
        Me.aide_zone.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 228)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 13)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "RCC-M  : type de vérification pour l'ELS"
        '
        'listbox_ELS_RCCM
        '
        Me.listbox_ELS_RCCM.FormattingEnabled = True
        Me.listbox_ELS_RCCM.Items.AddRange(New Object() {"ELS", "ELU"})
        Me.listbox_ELS_RCCM.Location = New System.Drawing.Point(217, 212)
        Me.listbox_ELS_RCCM.Name = "listbox_ELS_RCCM"
        Me.listbox_ELS_RCCM.Size = New System.Drawing.Size(40, 43)
        Me.listbox_ELS_RCCM.TabIndex = 72
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 271)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(199, 13)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "CODETI  : type de vérification pour l'ELS"
        '
        'listbox_ELS_CODETI
        '
        Me.listbox_ELS_CODETI.FormattingEnabled = True
        Me.listbox_ELS_CODETI.Items.AddRange(New Object() {"ELS", "ELU"})
        Me.listbox_ELS_CODETI.Location = New System.Drawing.Point(217, 261)
        Me.listbox_ELS_CODETI.Name = "listbox_ELS_CODETI"
        Me.listbox_ELS_CODETI.Size = New System.Drawing.Size(40, 43)
        Me.listbox_ELS_CODETI.TabIndex = 74
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(295, 212)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(334, 78)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(242, 172)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 13)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Vérification des chevilles"
        '
        'Module_code
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 348)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.listbox_ELS_CODETI)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.listbox_ELS_RCCM)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.aide_zone)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Module_code"
        Me.Text = "Module_code"
        CType(Me.aide_zone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents aide_zone As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents listbox_ELS_RCCM As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents listbox_ELS_CODETI As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
