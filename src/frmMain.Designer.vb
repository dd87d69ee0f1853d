<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.txtCPU = New System.Windows.Forms.TextBox
        Me.txtRAM = New System.Windows.Forms.TextBox
        Me.txtGraKa = New System.Windows.Forms.TextBox
        Me.txtGraKaGames = New System.Windows.Forms.TextBox
        Me.txtHDD = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtLog = New System.Windows.Forms.TextBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Button3 = New System.Windows.Forms.Button
        Me.lblAll = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtCPU
        '
        Me.txtCPU.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPU.Location = New System.Drawing.Point(375, 33)
        Me.txtCPU.MaxLength = 3
        Me.txtCPU.Name = "txtCPU"
        Me.txtCPU.Size = New System.Drawing.Size(28, 23)
        Me.txtCPU.TabIndex = 0
        Me.txtCPU.Text = "0.0"
        Me.txtCPU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRAM
        '
        Me.txtRAM.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRAM.Location = New System.Drawing.Point(375, 59)
        Me.txtRAM.MaxLength = 3
        Me.txtRAM.Name = "txtRAM"
        Me.txtRAM.Size = New System.Drawing.Size(28, 23)
        Me.txtRAM.TabIndex = 1
        Me.txtRAM.Text = "0.0"
        Me.txtRAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGraKa
        '
        Me.txtGraKa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGraKa.Location = New System.Drawing.Point(375, 85)
        Me.txtGraKa.MaxLength = 3
        Me.txtGraKa.Name = "txtGraKa"
        Me.txtGraKa.Size = New System.Drawing.Size(28, 23)
        Me.txtGraKa.TabIndex = 2
        Me.txtGraKa.Text = "0.0"
        Me.txtGraKa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGraKaGames
        '
        Me.txtGraKaGames.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGraKaGames.Location = New System.Drawing.Point(375, 111)
        Me.txtGraKaGames.MaxLength = 3
        Me.txtGraKaGames.Name = "txtGraKaGames"
        Me.txtGraKaGames.Size = New System.Drawing.Size(28, 23)
        Me.txtGraKaGames.TabIndex = 3
        Me.txtGraKaGames.Text = "0.0"
        Me.txtGraKaGames.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHDD
        '
        Me.txtHDD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHDD.Location = New System.Drawing.Point(375, 137)
        Me.txtHDD.MaxLength = 3
        Me.txtHDD.Name = "txtHDD"
        Me.txtHDD.Size = New System.Drawing.Size(28, 23)
        Me.txtHDD.TabIndex = 4
        Me.txtHDD.Text = "0.0"
        Me.txtHDD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(204, 255)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(135, 21)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Eigene Werte speichern"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(437, 255)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(86, 21)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Beenden"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtLog
        '
        Me.txtLog.Location = New System.Drawing.Point(14, 169)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(509, 80)
        Me.txtLog.TabIndex = 8
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LinkLabel1.Location = New System.Drawing.Point(11, 259)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(109, 13)
        Me.LinkLabel1.TabIndex = 9
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Homepage besuchen"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(345, 255)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(86, 21)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "Sinn?"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'lblAll
        '
        Me.lblAll.BackColor = System.Drawing.Color.Transparent
        Me.lblAll.Font = New System.Drawing.Font("Segoe UI", 28.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAll.ForeColor = System.Drawing.Color.White
        Me.lblAll.Location = New System.Drawing.Point(431, 35)
        Me.lblAll.Name = "lblAll"
        Me.lblAll.Size = New System.Drawing.Size(78, 79)
        Me.lblAll.TabIndex = 11
        Me.lblAll.Text = "0.0"
        Me.lblAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(535, 289)
        Me.Controls.Add(Me.lblAll)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtHDD)
        Me.Controls.Add(Me.txtGraKaGames)
        Me.Controls.Add(Me.txtGraKa)
        Me.Controls.Add(Me.txtRAM)
        Me.Controls.Add(Me.txtCPU)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leistungsindex-Faker 1.00"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCPU As System.Windows.Forms.TextBox
    Friend WithEvents txtRAM As System.Windows.Forms.TextBox
    Friend WithEvents txtGraKa As System.Windows.Forms.TextBox
    Friend WithEvents txtGraKaGames As System.Windows.Forms.TextBox
    Friend WithEvents txtHDD As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lblAll As System.Windows.Forms.Label

End Class
