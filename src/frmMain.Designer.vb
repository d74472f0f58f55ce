<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fldSource = New System.Windows.Forms.FolderBrowserDialog
        Me.fldDestination = New System.Windows.Forms.FolderBrowserDialog
        Me.lblSource = New System.Windows.Forms.Label
        Me.btnSource = New System.Windows.Forms.Button
        Me.btnDestination = New System.Windows.Forms.Button
        Me.lblDestination = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtReplace = New System.Windows.Forms.TextBox
        Me.btnGO = New System.Windows.Forms.Button
        Me.lnkLORVAVEX = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFilter = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.Location = New System.Drawing.Point(42, 9)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(106, 13)
        Me.lblSource.TabIndex = 0
        Me.lblSource.Text = "Select Source Folder"
        '
        'btnSource
        '
        Me.btnSource.Location = New System.Drawing.Point(12, 4)
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Size = New System.Drawing.Size(24, 23)
        Me.btnSource.TabIndex = 1
        Me.btnSource.Text = "..."
        Me.btnSource.UseVisualStyleBackColor = True
        '
        'btnDestination
        '
        Me.btnDestination.Location = New System.Drawing.Point(12, 35)
        Me.btnDestination.Name = "btnDestination"
        Me.btnDestination.Size = New System.Drawing.Size(24, 23)
        Me.btnDestination.TabIndex = 3
        Me.btnDestination.Text = "..."
        Me.btnDestination.UseVisualStyleBackColor = True
        '
        'lblDestination
        '
        Me.lblDestination.AutoSize = True
        Me.lblDestination.Location = New System.Drawing.Point(42, 40)
        Me.lblDestination.Name = "lblDestination"
        Me.lblDestination.Size = New System.Drawing.Size(125, 13)
        Me.lblDestination.TabIndex = 2
        Me.lblDestination.Text = "Select Destination Folder"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(12, 82)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(458, 20)
        Me.txtSearch.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Search For:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Replace With:"
        '
        'txtReplace
        '
        Me.txtReplace.Location = New System.Drawing.Point(12, 134)
        Me.txtReplace.Name = "txtReplace"
        Me.txtReplace.Size = New System.Drawing.Size(458, 20)
        Me.txtReplace.TabIndex = 6
        '
        'btnGO
        '
        Me.btnGO.Location = New System.Drawing.Point(433, 170)
        Me.btnGO.Name = "btnGO"
        Me.btnGO.Size = New System.Drawing.Size(37, 23)
        Me.btnGO.TabIndex = 8
        Me.btnGO.Text = "Go"
        Me.btnGO.UseVisualStyleBackColor = True
        '
        'lnkLORVAVEX
        '
        Me.lnkLORVAVEX.AutoSize = True
        Me.lnkLORVAVEX.Location = New System.Drawing.Point(12, 170)
        Me.lnkLORVAVEX.Name = "lnkLORVAVEX"
        Me.lnkLORVAVEX.Size = New System.Drawing.Size(58, 13)
        Me.lnkLORVAVEX.TabIndex = 9
        Me.lnkLORVAVEX.TabStop = True
        Me.lnkLORVAVEX.Text = "OBRAZO Apps"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(345, 170)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "File Filter"
        '
        'txtFilter
        '
        Me.txtFilter.Location = New System.Drawing.Point(399, 173)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(28, 20)
        Me.txtFilter.TabIndex = 10
        Me.txtFilter.Text = "*.txt"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(480, 205)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.lnkLORVAVEX)
        Me.Controls.Add(Me.btnGO)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtReplace)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.btnDestination)
        Me.Controls.Add(Me.lblDestination)
        Me.Controls.Add(Me.btnSource)
        Me.Controls.Add(Me.lblSource)
        Me.Name = "frmMain"
        Me.Text = "Simple Search & Replace"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fldSource As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents fldDestination As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents btnSource As System.Windows.Forms.Button
    Friend WithEvents btnDestination As System.Windows.Forms.Button
    Friend WithEvents lblDestination As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtReplace As System.Windows.Forms.TextBox
    Friend WithEvents btnGO As System.Windows.Forms.Button
    Friend WithEvents lnkLORVAVEX As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox

End Class
