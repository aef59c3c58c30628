<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAbout))
        Me.ListBoxCopyright = New System.Windows.Forms.ListBox
        Me.ListBoxDescription = New System.Windows.Forms.ListBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListBoxCopyright
        '
        Me.ListBoxCopyright.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxCopyright.BackColor = System.Drawing.SystemColors.Control
        Me.ListBoxCopyright.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBoxCopyright.Items.AddRange(New Object() {"Copyright 2009", "Jane Doe", "S/V Sea Breeze", "jdoe@mail.example"})
        Me.ListBoxCopyright.Location = New System.Drawing.Point(60, 120)
        Me.ListBoxCopyright.Name = "ListBoxCopyright"
        Me.ListBoxCopyright.Size = New System.Drawing.Size(211, 52)
        Me.ListBoxCopyright.TabIndex = 46
        '
        'ListBoxDescription
        '
        Me.ListBoxDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxDescription.BackColor = System.Drawing.SystemColors.Control
        Me.ListBoxDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBoxDescription.Items.AddRange(New Object() {"Version 1.1", "", "1) Simple Serial Comm Port I/O Routine", "2) Test Gps and NMEA Devices", "3) Test Pactor and Iridum Modems"})
        Me.ListBoxDescription.Location = New System.Drawing.Point(60, 36)
        Me.ListBoxDescription.Name = "ListBoxDescription"
        Me.ListBoxDescription.Size = New System.Drawing.Size(211, 78)
        Me.ListBoxDescription.TabIndex = 45
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 44
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(56, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 24)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "WifiAid"
        '
        'FormAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 190)
        Me.Controls.Add(Me.ListBoxCopyright)
        Me.Controls.Add(Me.ListBoxDescription)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormAbout"
        Me.Text = "CommPort - About"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBoxCopyright As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxDescription As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
