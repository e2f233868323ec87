<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Pic1 = New System.Windows.Forms.PictureBox()
        Me.Btnbaord = New System.Windows.Forms.Button()
        Me.Txtrolled = New System.Windows.Forms.TextBox()
        Me.txtlevel = New System.Windows.Forms.TextBox()
        Me.lbllevel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Txtquestion1 = New System.Windows.Forms.TextBox()
        Me.Lives = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Txtlives = New System.Windows.Forms.TextBox()
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.BtnRoll = New System.Windows.Forms.Button()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Btnhelp = New System.Windows.Forms.Button()
        Me.btnend = New System.Windows.Forms.Button()
        Me.Txttreasure = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pic1
        '
        Me.Pic1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Pic1, "Pic1")
        Me.Pic1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic1.Cursor = System.Windows.Forms.Cursors.No
        Me.Pic1.Name = "Pic1"
        Me.Pic1.TabStop = False
        '
        'Btnbaord
        '
        Me.Btnbaord.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Btnbaord, "Btnbaord")
        Me.Btnbaord.ForeColor = System.Drawing.Color.White
        Me.Btnbaord.Name = "Btnbaord"
        Me.Btnbaord.UseVisualStyleBackColor = False
        '
        'Txtrolled
        '
        Me.Txtrolled.BackColor = System.Drawing.Color.White
        Me.Txtrolled.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.Txtrolled, "Txtrolled")
        Me.Txtrolled.ForeColor = System.Drawing.Color.Black
        Me.Txtrolled.Name = "Txtrolled"
        Me.Txtrolled.ReadOnly = True
        '
        'txtlevel
        '
        Me.txtlevel.BackColor = System.Drawing.Color.White
        Me.txtlevel.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.txtlevel, "txtlevel")
        Me.txtlevel.Name = "txtlevel"
        Me.txtlevel.ReadOnly = True
        '
        'lbllevel
        '
        resources.ApplyResources(Me.lbllevel, "lbllevel")
        Me.lbllevel.BackColor = System.Drawing.Color.Transparent
        Me.lbllevel.ForeColor = System.Drawing.Color.White
        Me.lbllevel.Name = "lbllevel"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        '
        'Txtquestion1
        '
        resources.ApplyResources(Me.Txtquestion1, "Txtquestion1")
        Me.Txtquestion1.Name = "Txtquestion1"
        '
        'Lives
        '
        resources.ApplyResources(Me.Lives, "Lives")
        Me.Lives.BackColor = System.Drawing.Color.Transparent
        Me.Lives.ForeColor = System.Drawing.Color.White
        Me.Lives.Name = "Lives"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Txtlives
        '
        Me.Txtlives.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.Txtlives, "Txtlives")
        Me.Txtlives.Name = "Txtlives"
        Me.Txtlives.ReadOnly = True
        '
        'BottomToolStripPanel
        '
        resources.ApplyResources(Me.BottomToolStripPanel, "BottomToolStripPanel")
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        '
        'TopToolStripPanel
        '
        resources.ApplyResources(Me.TopToolStripPanel, "TopToolStripPanel")
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        '
        'RightToolStripPanel
        '
        resources.ApplyResources(Me.RightToolStripPanel, "RightToolStripPanel")
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        '
        'LeftToolStripPanel
        '
        resources.ApplyResources(Me.LeftToolStripPanel, "LeftToolStripPanel")
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        '
        'ContentPanel
        '
        resources.ApplyResources(Me.ContentPanel, "ContentPanel")
        '
        'BtnRoll
        '
        Me.BtnRoll.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.BtnRoll, "BtnRoll")
        Me.BtnRoll.ForeColor = System.Drawing.Color.White
        Me.BtnRoll.Name = "BtnRoll"
        Me.BtnRoll.UseVisualStyleBackColor = False
        '
        'PictureBox8
        '
        resources.ApplyResources(Me.PictureBox8, "PictureBox8")
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.TabStop = False
        '
        'Btnhelp
        '
        resources.ApplyResources(Me.Btnhelp, "Btnhelp")
        Me.Btnhelp.ForeColor = System.Drawing.Color.White
        Me.Btnhelp.Name = "Btnhelp"
        Me.Btnhelp.UseVisualStyleBackColor = True
        '
        'btnend
        '
        Me.btnend.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnend, "btnend")
        Me.btnend.Name = "btnend"
        Me.btnend.UseVisualStyleBackColor = True
        '
        'Txttreasure
        '
        Me.Txttreasure.BackColor = System.Drawing.Color.White
        Me.Txttreasure.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.Txttreasure, "Txttreasure")
        Me.Txttreasure.Name = "Txttreasure"
        Me.Txttreasure.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        '
        'Form1
        '
        Me.AcceptButton = Me.BtnRoll
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.btnend
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Btnhelp)
        Me.Controls.Add(Me.Txtlives)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Lives)
        Me.Controls.Add(Me.lbllevel)
        Me.Controls.Add(Me.Txttreasure)
        Me.Controls.Add(Me.txtlevel)
        Me.Controls.Add(Me.Txtrolled)
        Me.Controls.Add(Me.BtnRoll)
        Me.Controls.Add(Me.Btnbaord)
        Me.Controls.Add(Me.Pic1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Txtquestion1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btnend)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.TransparencyKey = System.Drawing.Color.Brown
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Btnbaord As System.Windows.Forms.Button
    Friend WithEvents Txtrolled As System.Windows.Forms.TextBox
    Friend WithEvents txtlevel As System.Windows.Forms.TextBox
    Friend WithEvents lbllevel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Txtquestion1 As System.Windows.Forms.TextBox
    Friend WithEvents Lives As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Txtlives As System.Windows.Forms.TextBox
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents BtnRoll As System.Windows.Forms.Button
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Btnhelp As System.Windows.Forms.Button
    Friend WithEvents btnend As System.Windows.Forms.Button
    Friend WithEvents Txttreasure As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class
