<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class INFO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(INFO))
        Me.Salt = New System.Windows.Forms.Button()
        Me.Hashes = New System.Windows.Forms.Button()
        Me.HWID = New System.Windows.Forms.Button()
        Me.Contact = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Salt
        '
        Me.Salt.Location = New System.Drawing.Point(12, 25)
        Me.Salt.Name = "Salt"
        Me.Salt.Size = New System.Drawing.Size(104, 58)
        Me.Salt.TabIndex = 0
        Me.Salt.Text = "What is a Salt?"
        Me.Salt.UseVisualStyleBackColor = True
        '
        'Hashes
        '
        Me.Hashes.Location = New System.Drawing.Point(132, 25)
        Me.Hashes.Name = "Hashes"
        Me.Hashes.Size = New System.Drawing.Size(104, 58)
        Me.Hashes.TabIndex = 1
        Me.Hashes.Text = "What Hashes is the Programm using?"
        Me.Hashes.UseVisualStyleBackColor = True
        '
        'HWID
        '
        Me.HWID.Location = New System.Drawing.Point(252, 25)
        Me.HWID.Name = "HWID"
        Me.HWID.Size = New System.Drawing.Size(104, 58)
        Me.HWID.TabIndex = 2
        Me.HWID.Text = "What is a HWID?"
        Me.HWID.UseVisualStyleBackColor = True
        '
        'Contact
        '
        Me.Contact.Location = New System.Drawing.Point(70, 110)
        Me.Contact.Name = "Contact"
        Me.Contact.Size = New System.Drawing.Size(104, 58)
        Me.Contact.TabIndex = 4
        Me.Contact.Text = "Contact Me"
        Me.Contact.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(195, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 58)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Difference between Hashes"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'INFO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(372, 180)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Contact)
        Me.Controls.Add(Me.HWID)
        Me.Controls.Add(Me.Hashes)
        Me.Controls.Add(Me.Salt)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "INFO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "INFO"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Salt As Button
    Friend WithEvents Hashes As Button
    Friend WithEvents HWID As Button
    Friend WithEvents Contact As Button
    Friend WithEvents Button1 As Button
End Class
