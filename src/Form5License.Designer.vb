<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5License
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.TBS4 = New System.Windows.Forms.TextBox
        Me.TBS3 = New System.Windows.Forms.TextBox
        Me.TBS2 = New System.Windows.Forms.TextBox
        Me.TBS1 = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(151, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 41)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Start!"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.TBS4)
        Me.GroupBox1.Controls.Add(Me.TBS3)
        Me.GroupBox1.Controls.Add(Me.TBS2)
        Me.GroupBox1.Controls.Add(Me.TBS1)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 59)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(441, 54)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Produkt ID"
        '
        'Button4
        '
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(331, 16)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(94, 26)
        Me.Button4.TabIndex = 68
        Me.Button4.TabStop = False
        Me.Button4.Text = "Save ID"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TBS4
        '
        Me.TBS4.Location = New System.Drawing.Point(248, 20)
        Me.TBS4.Name = "TBS4"
        Me.TBS4.Size = New System.Drawing.Size(77, 20)
        Me.TBS4.TabIndex = 3
        '
        'TBS3
        '
        Me.TBS3.Location = New System.Drawing.Point(163, 20)
        Me.TBS3.Name = "TBS3"
        Me.TBS3.Size = New System.Drawing.Size(77, 20)
        Me.TBS3.TabIndex = 2
        '
        'TBS2
        '
        Me.TBS2.Location = New System.Drawing.Point(80, 20)
        Me.TBS2.Name = "TBS2"
        Me.TBS2.Size = New System.Drawing.Size(77, 20)
        Me.TBS2.TabIndex = 1
        '
        'TBS1
        '
        Me.TBS1.Location = New System.Drawing.Point(7, 20)
        Me.TBS1.Name = "TBS1"
        Me.TBS1.Size = New System.Drawing.Size(67, 20)
        Me.TBS1.TabIndex = 0
        '
        'Form5License
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 128)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form5License"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "License - Serial Nr???"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TBS4 As System.Windows.Forms.TextBox
    Friend WithEvents TBS3 As System.Windows.Forms.TextBox
    Friend WithEvents TBS2 As System.Windows.Forms.TextBox
    Friend WithEvents TBS1 As System.Windows.Forms.TextBox
End Class
