<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmneu
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdabort = New System.Windows.Forms.Button()
        Me.cmdnew = New System.Windows.Forms.Button()
        Me.radende = New System.Windows.Forms.RadioButton()
        Me.radanfang = New System.Windows.Forms.RadioButton()
        Me.raddanach = New System.Windows.Forms.RadioButton()
        Me.raddavor = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdabort)
        Me.GroupBox1.Controls.Add(Me.cmdnew)
        Me.GroupBox1.Controls.Add(Me.radende)
        Me.GroupBox1.Controls.Add(Me.radanfang)
        Me.GroupBox1.Controls.Add(Me.raddanach)
        Me.GroupBox1.Controls.Add(Me.raddavor)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(405, 156)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cmdabort
        '
        Me.cmdabort.Location = New System.Drawing.Point(263, 85)
        Me.cmdabort.Name = "cmdabort"
        Me.cmdabort.Size = New System.Drawing.Size(75, 23)
        Me.cmdabort.TabIndex = 5
        Me.cmdabort.Text = "Cancle"
        Me.cmdabort.UseVisualStyleBackColor = True
        '
        'cmdnew
        '
        Me.cmdnew.Location = New System.Drawing.Point(263, 54)
        Me.cmdnew.Name = "cmdnew"
        Me.cmdnew.Size = New System.Drawing.Size(75, 23)
        Me.cmdnew.TabIndex = 4
        Me.cmdnew.Text = "OK"
        Me.cmdnew.UseVisualStyleBackColor = True
        '
        'radende
        '
        Me.radende.AutoSize = True
        Me.radende.Location = New System.Drawing.Point(48, 106)
        Me.radende.Name = "radende"
        Me.radende.Size = New System.Drawing.Size(43, 17)
        Me.radende.TabIndex = 1
        Me.radende.TabStop = True
        Me.radende.Text = "end"
        Me.radende.UseVisualStyleBackColor = True
        '
        'radanfang
        '
        Me.radanfang.AutoSize = True
        Me.radanfang.Location = New System.Drawing.Point(48, 37)
        Me.radanfang.Name = "radanfang"
        Me.radanfang.Size = New System.Drawing.Size(45, 17)
        Me.radanfang.TabIndex = 2
        Me.radanfang.TabStop = True
        Me.radanfang.Text = "start"
        Me.radanfang.UseVisualStyleBackColor = True
        '
        'raddanach
        '
        Me.raddanach.AutoSize = True
        Me.raddanach.Location = New System.Drawing.Point(48, 83)
        Me.raddanach.Name = "raddanach"
        Me.raddanach.Size = New System.Drawing.Size(46, 17)
        Me.raddanach.TabIndex = 0
        Me.raddanach.TabStop = True
        Me.raddanach.Text = "after"
        Me.raddanach.UseVisualStyleBackColor = True
        '
        'raddavor
        '
        Me.raddavor.AutoSize = True
        Me.raddavor.Location = New System.Drawing.Point(48, 60)
        Me.raddavor.Name = "raddavor"
        Me.raddavor.Size = New System.Drawing.Size(55, 17)
        Me.raddavor.TabIndex = 3
        Me.raddavor.TabStop = True
        Me.raddavor.Text = "before"
        Me.raddavor.UseVisualStyleBackColor = True
        '
        'frmneu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 180)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmneu"
        Me.Text = "New..."
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radende As System.Windows.Forms.RadioButton
    Friend WithEvents radanfang As System.Windows.Forms.RadioButton
    Friend WithEvents raddanach As System.Windows.Forms.RadioButton
    Friend WithEvents raddavor As System.Windows.Forms.RadioButton
    Friend WithEvents cmdabort As System.Windows.Forms.Button
    Friend WithEvents cmdnew As System.Windows.Forms.Button
End Class
