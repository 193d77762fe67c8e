<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pengguna_print_form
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pengguna_print_form))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.btnLevel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLevel = New System.Windows.Forms.TextBox()
        Me.optNonAktif = New System.Windows.Forms.RadioButton()
        Me.optAktif = New System.Windows.Forms.RadioButton()
        Me.optSeluruh = New System.Windows.Forms.RadioButton()
        Me.btnOke = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.chkSeluruh = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkSeluruh)
        Me.GroupBox1.Controls.Add(Me.lblLevel)
        Me.GroupBox1.Controls.Add(Me.btnLevel)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtLevel)
        Me.GroupBox1.Controls.Add(Me.optNonAktif)
        Me.GroupBox1.Controls.Add(Me.optAktif)
        Me.GroupBox1.Controls.Add(Me.optSeluruh)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(331, 172)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'lblLevel
        '
        Me.lblLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel.Location = New System.Drawing.Point(156, 30)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(164, 20)
        Me.lblLevel.TabIndex = 12
        Me.lblLevel.Text = "..."
        Me.lblLevel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLevel
        '
        Me.btnLevel.Image = CType(resources.GetObject("btnLevel.Image"), System.Drawing.Image)
        Me.btnLevel.Location = New System.Drawing.Point(123, 29)
        Me.btnLevel.Name = "btnLevel"
        Me.btnLevel.Size = New System.Drawing.Size(27, 23)
        Me.btnLevel.TabIndex = 11
        Me.btnLevel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Level"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLevel
        '
        Me.txtLevel.Location = New System.Drawing.Point(54, 30)
        Me.txtLevel.MaxLength = 100
        Me.txtLevel.Name = "txtLevel"
        Me.txtLevel.Size = New System.Drawing.Size(63, 20)
        Me.txtLevel.TabIndex = 10
        '
        'optNonAktif
        '
        Me.optNonAktif.AutoSize = True
        Me.optNonAktif.Location = New System.Drawing.Point(54, 134)
        Me.optNonAktif.Name = "optNonAktif"
        Me.optNonAktif.Size = New System.Drawing.Size(69, 17)
        Me.optNonAktif.TabIndex = 2
        Me.optNonAktif.Text = "Non Aktif"
        Me.optNonAktif.UseVisualStyleBackColor = True
        '
        'optAktif
        '
        Me.optAktif.AutoSize = True
        Me.optAktif.Location = New System.Drawing.Point(54, 111)
        Me.optAktif.Name = "optAktif"
        Me.optAktif.Size = New System.Drawing.Size(46, 17)
        Me.optAktif.TabIndex = 1
        Me.optAktif.Text = "Aktif"
        Me.optAktif.UseVisualStyleBackColor = True
        '
        'optSeluruh
        '
        Me.optSeluruh.AutoSize = True
        Me.optSeluruh.Checked = True
        Me.optSeluruh.Location = New System.Drawing.Point(54, 88)
        Me.optSeluruh.Name = "optSeluruh"
        Me.optSeluruh.Size = New System.Drawing.Size(61, 17)
        Me.optSeluruh.TabIndex = 0
        Me.optSeluruh.TabStop = True
        Me.optSeluruh.Text = "Seluruh"
        Me.optSeluruh.UseVisualStyleBackColor = True
        '
        'btnOke
        '
        Me.btnOke.Image = CType(resources.GetObject("btnOke.Image"), System.Drawing.Image)
        Me.btnOke.Location = New System.Drawing.Point(12, 190)
        Me.btnOke.Name = "btnOke"
        Me.btnOke.Size = New System.Drawing.Size(100, 31)
        Me.btnOke.TabIndex = 13
        Me.btnOke.Text = "&Oke"
        Me.btnOke.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOke.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOke.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(118, 190)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 31)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "&Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'chkSeluruh
        '
        Me.chkSeluruh.AutoSize = True
        Me.chkSeluruh.Location = New System.Drawing.Point(54, 58)
        Me.chkSeluruh.Name = "chkSeluruh"
        Me.chkSeluruh.Size = New System.Drawing.Size(62, 17)
        Me.chkSeluruh.TabIndex = 13
        Me.chkSeluruh.Text = "Seluruh"
        Me.chkSeluruh.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Status"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pengguna_print_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 243)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOke)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "pengguna_print_form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filter"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optNonAktif As System.Windows.Forms.RadioButton
    Friend WithEvents optAktif As System.Windows.Forms.RadioButton
    Friend WithEvents optSeluruh As System.Windows.Forms.RadioButton
    Friend WithEvents btnOke As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblLevel As System.Windows.Forms.Label
    Friend WithEvents btnLevel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLevel As System.Windows.Forms.TextBox
    Friend WithEvents chkSeluruh As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
