<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_GoogleLogin
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_GoogleLogin))
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.TextBoxX1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.TextBoxX2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.CheckBoxX1 = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.rbtn_SignIn = New DevComponents.DotNetBar.ButtonX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.rbtn_Reset = New DevComponents.DotNetBar.ButtonX
        Me.rbtn_Help = New DevComponents.DotNetBar.ButtonX
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.Class = ""
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(11, 9)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(55, 23)
        Me.LabelX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Email"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TextBoxX1
        '
        Me.TextBoxX1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TextBoxX1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        '
        '
        '
        Me.TextBoxX1.Border.Class = "TextBoxBorder"
        Me.TextBoxX1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX1.ButtonCustom.Image = CType(resources.GetObject("TextBoxX1.ButtonCustom.Image"), System.Drawing.Image)
        Me.TextBoxX1.ButtonCustom.Visible = True
        Me.TextBoxX1.Location = New System.Drawing.Point(72, 12)
        Me.TextBoxX1.Name = "TextBoxX1"
        Me.TextBoxX1.Size = New System.Drawing.Size(228, 20)
        Me.TextBoxX1.TabIndex = 1
        Me.TextBoxX1.WatermarkText = "Enter your Google account email"
        '
        'TextBoxX2
        '
        '
        '
        '
        Me.TextBoxX2.Border.Class = "TextBoxBorder"
        Me.TextBoxX2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX2.ButtonCustom.Image = CType(resources.GetObject("TextBoxX2.ButtonCustom.Image"), System.Drawing.Image)
        Me.TextBoxX2.ButtonCustom.Visible = True
        Me.TextBoxX2.Location = New System.Drawing.Point(72, 58)
        Me.TextBoxX2.Name = "TextBoxX2"
        Me.TextBoxX2.Size = New System.Drawing.Size(228, 20)
        Me.TextBoxX2.TabIndex = 3
        Me.TextBoxX2.UseSystemPasswordChar = True
        Me.TextBoxX2.WatermarkText = "Enter your Google account password"
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.Class = ""
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(11, 55)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(55, 23)
        Me.LabelX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Password"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'CheckBoxX1
        '
        Me.CheckBoxX1.BackgroundStyle.Class = ""
        Me.CheckBoxX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX1.Location = New System.Drawing.Point(72, 84)
        Me.CheckBoxX1.Name = "CheckBoxX1"
        Me.CheckBoxX1.Size = New System.Drawing.Size(228, 23)
        Me.CheckBoxX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CheckBoxX1.TabIndex = 4
        Me.CheckBoxX1.Text = "Remember my Google account"
        '
        'rbtn_SignIn
        '
        Me.rbtn_SignIn.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.rbtn_SignIn.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.rbtn_SignIn.Location = New System.Drawing.Point(223, 111)
        Me.rbtn_SignIn.Name = "rbtn_SignIn"
        Me.rbtn_SignIn.Size = New System.Drawing.Size(75, 23)
        Me.rbtn_SignIn.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.rbtn_SignIn.TabIndex = 5
        Me.rbtn_SignIn.Text = "Sign in"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.Class = ""
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(72, 33)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(152, 23)
        Me.LabelX3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.LabelX3.TabIndex = 6
        Me.LabelX3.Text = "ex: myname@example.com"
        '
        'rbtn_Reset
        '
        Me.rbtn_Reset.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.rbtn_Reset.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.rbtn_Reset.Location = New System.Drawing.Point(72, 111)
        Me.rbtn_Reset.Name = "rbtn_Reset"
        Me.rbtn_Reset.Size = New System.Drawing.Size(75, 23)
        Me.rbtn_Reset.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.rbtn_Reset.TabIndex = 7
        Me.rbtn_Reset.Text = "Reset"
        '
        'rbtn_Help
        '
        Me.rbtn_Help.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.rbtn_Help.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.rbtn_Help.Location = New System.Drawing.Point(72, 140)
        Me.rbtn_Help.Name = "rbtn_Help"
        Me.rbtn_Help.Size = New System.Drawing.Size(228, 23)
        Me.rbtn_Help.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.rbtn_Help.TabIndex = 8
        Me.rbtn_Help.Text = "Security and privacy: Why am I seeing this?"
        '
        'form_GoogleLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 176)
        Me.Controls.Add(Me.rbtn_Help)
        Me.Controls.Add(Me.rbtn_Reset)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.rbtn_SignIn)
        Me.Controls.Add(Me.CheckBoxX1)
        Me.Controls.Add(Me.TextBoxX2)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TextBoxX1)
        Me.Controls.Add(Me.LabelX1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_GoogleLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sign in with your Google Account..."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextBoxX2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBoxX1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbtn_SignIn As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents rbtn_Reset As DevComponents.DotNetBar.ButtonX
    Friend WithEvents rbtn_Help As DevComponents.DotNetBar.ButtonX
End Class
