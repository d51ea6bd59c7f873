<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ControlPanel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor must call InitializeComponent first, because every control field stays
    ''' Nothing until that method creates it, and the WithEvents handlers attach only when the
    ''' fields are assigned there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The disposing flag is false when called from a finalizer, where other managed
            ' objects may already be gone, so the component container is released only on an
            ' explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs even if disposing the components throws, so base cleanup always happens.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlPanel))
        Me.OptimizationSelectionMenu = New System.Windows.Forms.ComboBox()
        Me.ExitButton = New System.Windows.Forms.PictureBox()
        Me.RestoreButton = New System.Windows.Forms.PictureBox()
        Me.HelpAssistance = New System.Windows.Forms.PictureBox()
        Me.ReportProblem = New System.Windows.Forms.PictureBox()
        Me.OptimizeButton = New System.Windows.Forms.PictureBox()
        CType(Me.ExitButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RestoreButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HelpAssistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportProblem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptimizeButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OptimizationSelectionMenu
        '
        Me.OptimizationSelectionMenu.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.OptimizationSelectionMenu.DropDownHeight = 280
        Me.OptimizationSelectionMenu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OptimizationSelectionMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptimizationSelectionMenu.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.OptimizationSelectionMenu.FormattingEnabled = True
        Me.OptimizationSelectionMenu.IntegralHeight = False
        Me.OptimizationSelectionMenu.Items.AddRange(New Object() {"-------------------------------------------------------------------------------", "        -----> Stock Low Optimization Mode <-----", "-------------------------------------------------------------------------------", "                              640 x 480 (4:3)", "                             800 x 600 (4:3)", "                            1024 x 768 (4:3)", "", "                            1280 x 960 (4:3)", "                           1280 x 1024 (5:4)", "                           1280 x 720 (16:9)", "                          1280 x 800 (16:10)", "                           1366 x 768 (16:9)", "                          1440 x 900 (16:10)", "                           1600 x 900 (16:9)", "", "                           1920 x 1080 (16:9)", "                           2560 x 1440 (16:9)", "                           3840 x 2160 (16:9)", "", "-------------------------------------------------------------------------------", "         -----> Ultra Low Optimization Mode <-----", "-------------------------------------------------------------------------------", "                              640 x 480 (4:3) ", "                             800 x  600 (4:3) ", "                            1024 x 768 (4:3) ", "", "                            1280 x 960 (4:3) ", "                           1280 x 1024 (5:4) ", "                           1280 x 720 (16:9) ", "                          1280 x 800 (16:10) ", "                           1366 x 768 (16:9) ", "                          1440 x 900 (16:10) ", "                           1600 x 900 (16:9) ", "", "                           1920 x 1080 (16:9) ", "                           2560 x 1440 (16:9) ", "                           3840 x 2160 (16:9) ", "", "-------------------------------------------------------------------------------", "        -----> Potato Low Optimization Mode <-----", "-------------------------------------------------------------------------------", "                              640 x 480 (4:3)  ", "                             800 x  600 (4:3)  ", "                            1024 x 768 (4:3)  ", "", "                            1280 x 960 (4:3)  ", "                           1280 x 1024 (5:4)  ", "                           1280 x 720 (16:9)  ", "                          1280 x 800 (16:10)  ", "                           1366 x 768 (16:9)  ", "                          1440 x 900 (16:10)  ", "                           1600 x 900 (16:9)  ", "", "                           1920 x 1080 (16:9)  ", "                           2560 x 1440 (16:9)  ", "                           3840 x 2160 (16:9)  "})
        Me.OptimizationSelectionMenu.Location = New System.Drawing.Point(365, 268)
        Me.OptimizationSelectionMenu.Name = "OptimizationSelectionMenu"
        Me.OptimizationSelectionMenu.Size = New System.Drawing.Size(268, 22)
        Me.OptimizationSelectionMenu.TabIndex = 15
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.Color.Transparent
        Me.ExitButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ExitButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ExitButton.Location = New System.Drawing.Point(918, 11)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(68, 33)
        Me.ExitButton.TabIndex = 108
        Me.ExitButton.TabStop = False
        '
        'RestoreButton
        '
        Me.RestoreButton.BackColor = System.Drawing.Color.Transparent
        Me.RestoreButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RestoreButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RestoreButton.Location = New System.Drawing.Point(368, 365)
        Me.RestoreButton.Name = "RestoreButton"
        Me.RestoreButton.Size = New System.Drawing.Size(265, 48)
        Me.RestoreButton.TabIndex = 107
        Me.RestoreButton.TabStop = False
        '
        'HelpAssistance
        '
        Me.HelpAssistance.BackColor = System.Drawing.Color.Transparent
        Me.HelpAssistance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.HelpAssistance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpAssistance.Location = New System.Drawing.Point(642, 365)
        Me.HelpAssistance.Name = "HelpAssistance"
        Me.HelpAssistance.Size = New System.Drawing.Size(265, 48)
        Me.HelpAssistance.TabIndex = 106
        Me.HelpAssistance.TabStop = False
        '
        'ReportProblem
        '
        Me.ReportProblem.BackColor = System.Drawing.Color.Transparent
        Me.ReportProblem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ReportProblem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ReportProblem.Location = New System.Drawing.Point(94, 365)
        Me.ReportProblem.Name = "ReportProblem"
        Me.ReportProblem.Size = New System.Drawing.Size(265, 48)
        Me.ReportProblem.TabIndex = 105
        Me.ReportProblem.TabStop = False
        '
        'OptimizeButton
        '
        Me.OptimizeButton.BackColor = System.Drawing.Color.Transparent
        Me.OptimizeButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OptimizeButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OptimizeButton.Location = New System.Drawing.Point(369, 306)
        Me.OptimizeButton.Name = "OptimizeButton"
        Me.OptimizeButton.Size = New System.Drawing.Size(265, 48)
        Me.OptimizeButton.TabIndex = 104
        Me.OptimizeButton.TabStop = False
        '
        'ControlPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.LowSpecsExperience.My.Resources.Resources.background
        Me.ClientSize = New System.Drawing.Size(1002, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.RestoreButton)
        Me.Controls.Add(Me.HelpAssistance)
        Me.Controls.Add(Me.ReportProblem)
        Me.Controls.Add(Me.OptimizeButton)
        Me.Controls.Add(Me.OptimizationSelectionMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ControlPanel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EvneRio™ Software Solutions Control Panel"
        CType(Me.ExitButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RestoreButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HelpAssistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportProblem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptimizeButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' The Handles clauses below require these fields to stay WithEvents.
    ''' </summary>
    Friend WithEvents OptimizationSelectionMenu As ComboBox
    ''' <summary>
    ''' These image buttons are PictureBox controls, so they respond only through Click handlers and
    ''' the hand cursor set in InitializeComponent; with TabStop off, none can be reached by
    ''' keyboard.
    ''' </summary>
    Friend WithEvents ExitButton As PictureBox
    Friend WithEvents RestoreButton As PictureBox
    Friend WithEvents HelpAssistance As PictureBox
    Friend WithEvents ReportProblem As PictureBox
    Friend WithEvents OptimizeButton As PictureBox

    ''' <summary>
    ''' Load runs before the form first appears, so this modal box must be dismissed before the
    ''' panel shows.
    ''' </summary>
    Private Sub ControlPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The return value is ignored because the box offers only the OK button.
        MessageBox.Show("Thanks for using Low Specs Experience! Use the EvneRio™ Software Solutions Control Panel according to your needs. If you feel confused please check out our guides (accessible from the Help & Assistance button) and/or if you run into any trouble or problems while using our Control Panel, please be sure to contact us for help!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Process.Start hands the URL to another program and returns at once; an exception from it,
    ''' such as when nothing can open the link, is not caught here.
    ''' </summary>
    Private Sub ReportProblem_Click(sender As Object, e As EventArgs) Handles ReportProblem.Click
        ' On .NET Framework Process.Start uses the shell by default, so a URL opens in the default
        ' browser.
        Process.Start("https://vendor.example/contact/")
    End Sub

    Private Sub HelpAssistance_Click(sender As Object, e As EventArgs) Handles HelpAssistance.Click
        ' This follows the same pattern as ReportProblem_Click, with a different target page.
        Process.Start("https://vendor.example/help/")
    End Sub

    Private Sub ExitButton_Click(sender As Object, e As EventArgs) Handles ExitButton.Click
        ' The form has no control box, so this is the only in-window way to close it.
        Me.Close()
    End Sub
End Class
