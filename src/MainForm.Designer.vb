<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.UrlTextBox = New System.Windows.Forms.TextBox()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.DetailLabel = New System.Windows.Forms.Label()
        Me.CreditLabel = New System.Windows.Forms.Label()
        Me.WebsiteLabel = New System.Windows.Forms.Label()
        Me.SupportLabel = New System.Windows.Forms.Label()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.FolderLabel = New System.Windows.Forms.Label()
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.InfoPictureBox = New System.Windows.Forms.PictureBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.StartButton = New System.Windows.Forms.Button()
        CType(Me.InfoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UrlTextBox
        '
        Me.UrlTextBox.Location = New System.Drawing.Point(58, 124)
        Me.UrlTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.UrlTextBox.Name = "UrlTextBox"
        Me.UrlTextBox.Size = New System.Drawing.Size(448, 25)
        Me.UrlTextBox.TabIndex = 5
        Me.UrlTextBox.Text = ""
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(155, 178)
        Me.ProgressBar.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar.Name = ""
        Me.ProgressBar.Size = New System.Drawing.Size(321, 29)
        Me.ProgressBar.TabIndex = 2
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.Location = New System.Drawing.Point(273, 211)
        Me.StatusLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.StatusLabel.Name = ""
        Me.StatusLabel.Size = New System.Drawing.Size(40, 17)
        Me.StatusLabel.TabIndex = 3
        Me.StatusLabel.Text = ""
        Me.StatusLabel.Visible = False
        '
        'DetailLabel
        '
        Me.DetailLabel.AutoSize = True
        Me.DetailLabel.Location = New System.Drawing.Point(311, 211)
        Me.DetailLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.DetailLabel.Name = ""
        Me.DetailLabel.Size = New System.Drawing.Size(66, 17)
        Me.DetailLabel.TabIndex = 4
        Me.DetailLabel.Text = ""
        Me.DetailLabel.Visible = False
        '
        'CreditLabel
        '
        Me.CreditLabel.AutoSize = True
        Me.CreditLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreditLabel.Location = New System.Drawing.Point(542, 287)
        Me.CreditLabel.Name = ""
        Me.CreditLabel.Size = New System.Drawing.Size(126, 13)
        Me.CreditLabel.TabIndex = 6
        Me.CreditLabel.Text = ""
        '
        'WebsiteLabel
        '
        Me.WebsiteLabel.AutoSize = True
        Me.WebsiteLabel.Location = New System.Drawing.Point(467, 34)
        Me.WebsiteLabel.Name = ""
        Me.WebsiteLabel.Size = New System.Drawing.Size(39, 17)
        Me.WebsiteLabel.TabIndex = 7
        Me.WebsiteLabel.Text = ""
        '
        'SupportLabel
        '
        Me.SupportLabel.AutoSize = True
        Me.SupportLabel.Location = New System.Drawing.Point(297, 78)
        Me.SupportLabel.Name = ""
        Me.SupportLabel.Size = New System.Drawing.Size(159, 17)
        Me.SupportLabel.TabIndex = 8
        Me.SupportLabel.Text = ""
        '
        'ResultLabel
        '
        Me.ResultLabel.AutoSize = True
        Me.ResultLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultLabel.Location = New System.Drawing.Point(372, 214)
        Me.ResultLabel.Name = ""
        Me.ResultLabel.Size = New System.Drawing.Size(0, 17)
        Me.ResultLabel.TabIndex = 10
        '
        'FolderLabel
        '
        Me.FolderLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FolderLabel.AutoSize = True
        Me.FolderLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FolderLabel.Location = New System.Drawing.Point(37, 285)
        Me.FolderLabel.Name = ""
        Me.FolderLabel.Size = New System.Drawing.Size(40, 13)
        Me.FolderLabel.TabIndex = 11
        Me.FolderLabel.Text = ""
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.Location = New System.Drawing.Point(214, 215)
        Me.MessageLabel.Name = ""
        Me.MessageLabel.Size = New System.Drawing.Size(212, 25)
        Me.MessageLabel.TabIndex = 13
        Me.MessageLabel.Text = ""
        Me.MessageLabel.Visible = False
        '
        'InfoPictureBox
        '
        Me.InfoPictureBox.Image = Global.Launcher.Resources.ImageResources.InfoIcon
        Me.InfoPictureBox.Location = New System.Drawing.Point(645, 9)
        Me.InfoPictureBox.Name = ""
        Me.InfoPictureBox.Size = New System.Drawing.Size(17, 16)
        Me.InfoPictureBox.TabIndex = 14
        Me.InfoPictureBox.TabStop = False
        '
        'BrowseButton
        '
        Me.BrowseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BrowseButton.Image = Global.Launcher.Resources.ImageResources.FolderIcon
        Me.BrowseButton.Location = New System.Drawing.Point(3, 279)
        Me.BrowseButton.Name = ""
        Me.BrowseButton.Size = New System.Drawing.Size(28, 23)
        Me.BrowseButton.TabIndex = 12
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'LogoBox
        '
        Me.LogoBox.Image = Global.Launcher.Resources.ImageResources.LogoImage
        Me.LogoBox.Location = New System.Drawing.Point(204, 34)
        Me.LogoBox.Margin = New System.Windows.Forms.Padding(4)
        Me.LogoBox.Name = ""
        Me.LogoBox.Size = New System.Drawing.Size(272, 63)
        Me.LogoBox.TabIndex = 5
        Me.LogoBox.TabStop = False
        '
        'StartButton
        '
        Me.StartButton.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartButton.Image = Global.Launcher.Resources.ImageResources.StartIcon
        Me.StartButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StartButton.Location = New System.Drawing.Point(526, 114)
        Me.StartButton.Margin = New System.Windows.Forms.Padding(4)
        Me.StartButton.Name = ""
        Me.StartButton.Size = New System.Drawing.Size(113, 43)
        Me.StartButton.TabIndex = 0
        Me.StartButton.Text = ""
        Me.StartButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StartButton.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 303)
        Me.Controls.Add(Me.InfoPictureBox)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.FolderLabel)
        Me.Controls.Add(Me.ResultLabel)
        Me.Controls.Add(Me.SupportLabel)
        Me.Controls.Add(Me.WebsiteLabel)
        Me.Controls.Add(Me.CreditLabel)
        Me.Controls.Add(Me.LogoBox)
        Me.Controls.Add(Me.DetailLabel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.UrlTextBox)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " SoundCloud Downloader  SCD"
        CType(Me.InfoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UrlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents CreditLabel As System.Windows.Forms.Label
    Friend WithEvents WebsiteLabel As System.Windows.Forms.Label
    Friend WithEvents SupportLabel As System.Windows.Forms.Label
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
    Friend WithEvents FolderLabel As System.Windows.Forms.Label
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents InfoPictureBox As System.Windows.Forms.PictureBox

End Class
