<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_frm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_frm))
        Me.Main_mst = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouseClickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeyboardInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShortcutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaptureCordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Main_tbc = New System.Windows.Forms.TabControl()
        Me.Design_tbp = New System.Windows.Forms.TabPage()
        Me.Stop_btn = New System.Windows.Forms.Button()
        Me.Play_btn = New System.Windows.Forms.Button()
        Me.Universal_gbx = New System.Windows.Forms.GroupBox()
        Me.Delay_txt = New System.Windows.Forms.TextBox()
        Me.Delay_lbl = New System.Windows.Forms.Label()
        Me.Save_btn = New System.Windows.Forms.Button()
        Me.Click_gbx = New System.Windows.Forms.GroupBox()
        Me.Y_lbl = New System.Windows.Forms.Label()
        Me.MouseButton_cmb = New System.Windows.Forms.ComboBox()
        Me.X_lbl = New System.Windows.Forms.Label()
        Me.X_txt = New System.Windows.Forms.TextBox()
        Me.Y_txt = New System.Windows.Forms.TextBox()
        Me.MB_lbl = New System.Windows.Forms.Label()
        Me.Keyboard_gbx = New System.Windows.Forms.GroupBox()
        Me.Message_lbl = New System.Windows.Forms.Label()
        Me.Enter_chk = New System.Windows.Forms.CheckBox()
        Me.Message_txt = New System.Windows.Forms.TextBox()
        Me.Code_tbp = New System.Windows.Forms.TabPage()
        Me.SaveCode_btn = New System.Windows.Forms.Button()
        Me.Code_txt = New System.Windows.Forms.TextBox()
        Me.Actions_pnl = New System.Windows.Forms.Panel()
        Me.ActionCount_lbl = New System.Windows.Forms.Label()
        Me.Refresh_btn = New System.Windows.Forms.Button()
        Me.Cords_lbl = New System.Windows.Forms.Label()
        Me.Actions_lbx = New System.Windows.Forms.ListBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Play_tmr = New System.Windows.Forms.Timer(Me.components)
        Me.Cords_tmr = New System.Windows.Forms.Timer(Me.components)
        Me.Main_mst.SuspendLayout()
        Me.Main_tbc.SuspendLayout()
        Me.Design_tbp.SuspendLayout()
        Me.Universal_gbx.SuspendLayout()
        Me.Click_gbx.SuspendLayout()
        Me.Keyboard_gbx.SuspendLayout()
        Me.Code_tbp.SuspendLayout()
        Me.Actions_pnl.SuspendLayout()
        Me.SuspendLayout()
        '
        'Main_mst
        '
        Me.Main_mst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ProjectToolStripMenuItem, Me.AddToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ShortcutsToolStripMenuItem})
        Me.Main_mst.Location = New System.Drawing.Point(0, 0)
        Me.Main_mst.Name = "Main_mst"
        Me.Main_mst.Size = New System.Drawing.Size(576, 24)
        Me.Main_mst.TabIndex = 0
        Me.Main_mst.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.toolStripSeparator, Me.SaveToolStripMenuItem, Me.toolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(143, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(143, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ProjectToolStripMenuItem
        '
        Me.ProjectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayToolStripMenuItem, Me.StopToolStripMenuItem, Me.ClearAllToolStripMenuItem})
        Me.ProjectToolStripMenuItem.Name = "ProjectToolStripMenuItem"
        Me.ProjectToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.ProjectToolStripMenuItem.Text = "&Project"
        '
        'PlayToolStripMenuItem
        '
        Me.PlayToolStripMenuItem.Image = My.Resources.Resources.arrow_forward_16
        Me.PlayToolStripMenuItem.Name = "PlayToolStripMenuItem"
        Me.PlayToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PlayToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.PlayToolStripMenuItem.Text = "Play"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Image = My.Resources.Resources.delete_16
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.StopToolStripMenuItem.Text = "Stop"
        '
        'ClearAllToolStripMenuItem
        '
        Me.ClearAllToolStripMenuItem.Image = My.Resources.Resources.trash_16
        Me.ClearAllToolStripMenuItem.Name = "ClearAllToolStripMenuItem"
        Me.ClearAllToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.ClearAllToolStripMenuItem.Text = "Clear All"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MouseClickToolStripMenuItem, Me.KeyboardInputToolStripMenuItem})
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.AddToolStripMenuItem.Text = "&Add"
        '
        'MouseClickToolStripMenuItem
        '
        Me.MouseClickToolStripMenuItem.Image = My.Resources.Resources.computer_16
        Me.MouseClickToolStripMenuItem.Name = "MouseClickToolStripMenuItem"
        Me.MouseClickToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.MouseClickToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.MouseClickToolStripMenuItem.Text = "Mouse Click"
        '
        'KeyboardInputToolStripMenuItem
        '
        Me.KeyboardInputToolStripMenuItem.Image = My.Resources.Resources.add_16
        Me.KeyboardInputToolStripMenuItem.Name = "KeyboardInputToolStripMenuItem"
        Me.KeyboardInputToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.KeyboardInputToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.KeyboardInputToolStripMenuItem.Text = "Keyboard Input"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NotesToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'NotesToolStripMenuItem
        '
        Me.NotesToolStripMenuItem.Image = My.Resources.Resources.documents_16
        Me.NotesToolStripMenuItem.Name = "NotesToolStripMenuItem"
        Me.NotesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NotesToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.NotesToolStripMenuItem.Text = "Notes"
        '
        'ShortcutsToolStripMenuItem
        '
        Me.ShortcutsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaptureCordsToolStripMenuItem})
        Me.ShortcutsToolStripMenuItem.Name = "ShortcutsToolStripMenuItem"
        Me.ShortcutsToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.ShortcutsToolStripMenuItem.Text = "Shortcuts"
        Me.ShortcutsToolStripMenuItem.Visible = False
        '
        'CaptureCordsToolStripMenuItem
        '
        Me.CaptureCordsToolStripMenuItem.Name = "CaptureCordsToolStripMenuItem"
        Me.CaptureCordsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.CaptureCordsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.CaptureCordsToolStripMenuItem.Text = "Capture Cords"
        '
        'Main_tbc
        '
        Me.Main_tbc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Main_tbc.Controls.Add(Me.Design_tbp)
        Me.Main_tbc.Controls.Add(Me.Code_tbp)
        Me.Main_tbc.Location = New System.Drawing.Point(12, 27)
        Me.Main_tbc.Name = "Main_tbc"
        Me.Main_tbc.SelectedIndex = 0
        Me.Main_tbc.Size = New System.Drawing.Size(426, 359)
        Me.Main_tbc.TabIndex = 1
        '
        'Design_tbp
        '
        Me.Design_tbp.Controls.Add(Me.Stop_btn)
        Me.Design_tbp.Controls.Add(Me.Play_btn)
        Me.Design_tbp.Controls.Add(Me.Universal_gbx)
        Me.Design_tbp.Controls.Add(Me.Save_btn)
        Me.Design_tbp.Controls.Add(Me.Click_gbx)
        Me.Design_tbp.Controls.Add(Me.Keyboard_gbx)
        Me.Design_tbp.Location = New System.Drawing.Point(4, 22)
        Me.Design_tbp.Name = "Design_tbp"
        Me.Design_tbp.Padding = New System.Windows.Forms.Padding(3)
        Me.Design_tbp.Size = New System.Drawing.Size(418, 333)
        Me.Design_tbp.TabIndex = 0
        Me.Design_tbp.Text = "Design"
        Me.Design_tbp.UseVisualStyleBackColor = True
        '
        'Stop_btn
        '
        Me.Stop_btn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Stop_btn.Enabled = False
        Me.Stop_btn.Location = New System.Drawing.Point(103, 294)
        Me.Stop_btn.Name = "Stop_btn"
        Me.Stop_btn.Size = New System.Drawing.Size(75, 23)
        Me.Stop_btn.TabIndex = 16
        Me.Stop_btn.Text = "Stop"
        Me.Stop_btn.UseVisualStyleBackColor = True
        '
        'Play_btn
        '
        Me.Play_btn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Play_btn.Enabled = False
        Me.Play_btn.Location = New System.Drawing.Point(22, 294)
        Me.Play_btn.Name = "Play_btn"
        Me.Play_btn.Size = New System.Drawing.Size(75, 23)
        Me.Play_btn.TabIndex = 15
        Me.Play_btn.Text = "&Play"
        Me.Play_btn.UseVisualStyleBackColor = True
        '
        'Universal_gbx
        '
        Me.Universal_gbx.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Universal_gbx.Controls.Add(Me.Delay_txt)
        Me.Universal_gbx.Controls.Add(Me.Delay_lbl)
        Me.Universal_gbx.Enabled = False
        Me.Universal_gbx.Location = New System.Drawing.Point(22, 222)
        Me.Universal_gbx.Name = "Universal_gbx"
        Me.Universal_gbx.Size = New System.Drawing.Size(376, 64)
        Me.Universal_gbx.TabIndex = 12
        Me.Universal_gbx.TabStop = False
        Me.Universal_gbx.Text = "Universal Variables"
        '
        'Delay_txt
        '
        Me.Delay_txt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Delay_txt.Location = New System.Drawing.Point(83, 24)
        Me.Delay_txt.Name = "Delay_txt"
        Me.Delay_txt.Size = New System.Drawing.Size(282, 20)
        Me.Delay_txt.TabIndex = 8
        '
        'Delay_lbl
        '
        Me.Delay_lbl.AutoSize = True
        Me.Delay_lbl.Location = New System.Drawing.Point(18, 27)
        Me.Delay_lbl.Name = "Delay_lbl"
        Me.Delay_lbl.Size = New System.Drawing.Size(59, 13)
        Me.Delay_lbl.TabIndex = 7
        Me.Delay_lbl.Text = "Delay (ms):"
        '
        'Save_btn
        '
        Me.Save_btn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Save_btn.Enabled = False
        Me.Save_btn.Location = New System.Drawing.Point(323, 294)
        Me.Save_btn.Name = "Save_btn"
        Me.Save_btn.Size = New System.Drawing.Size(75, 23)
        Me.Save_btn.TabIndex = 6
        Me.Save_btn.Text = "&Save"
        Me.Save_btn.UseVisualStyleBackColor = True
        '
        'Click_gbx
        '
        Me.Click_gbx.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Click_gbx.Controls.Add(Me.Y_lbl)
        Me.Click_gbx.Controls.Add(Me.MouseButton_cmb)
        Me.Click_gbx.Controls.Add(Me.X_lbl)
        Me.Click_gbx.Controls.Add(Me.X_txt)
        Me.Click_gbx.Controls.Add(Me.Y_txt)
        Me.Click_gbx.Controls.Add(Me.MB_lbl)
        Me.Click_gbx.Enabled = False
        Me.Click_gbx.Location = New System.Drawing.Point(22, 16)
        Me.Click_gbx.Name = "Click_gbx"
        Me.Click_gbx.Size = New System.Drawing.Size(177, 204)
        Me.Click_gbx.TabIndex = 13
        Me.Click_gbx.TabStop = False
        Me.Click_gbx.Text = "Mouse Click"
        '
        'Y_lbl
        '
        Me.Y_lbl.AutoSize = True
        Me.Y_lbl.Location = New System.Drawing.Point(18, 104)
        Me.Y_lbl.Name = "Y_lbl"
        Me.Y_lbl.Size = New System.Drawing.Size(17, 13)
        Me.Y_lbl.TabIndex = 6
        Me.Y_lbl.Text = "Y:"
        '
        'MouseButton_cmb
        '
        Me.MouseButton_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MouseButton_cmb.FormattingEnabled = True
        Me.MouseButton_cmb.Items.AddRange(New Object() {"Left", "Right"})
        Me.MouseButton_cmb.Location = New System.Drawing.Point(21, 44)
        Me.MouseButton_cmb.Name = "MouseButton_cmb"
        Me.MouseButton_cmb.Size = New System.Drawing.Size(131, 21)
        Me.MouseButton_cmb.TabIndex = 5
        '
        'X_lbl
        '
        Me.X_lbl.AutoSize = True
        Me.X_lbl.Location = New System.Drawing.Point(19, 76)
        Me.X_lbl.Name = "X_lbl"
        Me.X_lbl.Size = New System.Drawing.Size(17, 13)
        Me.X_lbl.TabIndex = 0
        Me.X_lbl.Text = "X:"
        '
        'X_txt
        '
        Me.X_txt.Location = New System.Drawing.Point(42, 73)
        Me.X_txt.Name = "X_txt"
        Me.X_txt.Size = New System.Drawing.Size(110, 20)
        Me.X_txt.TabIndex = 2
        '
        'Y_txt
        '
        Me.Y_txt.Location = New System.Drawing.Point(42, 101)
        Me.Y_txt.Name = "Y_txt"
        Me.Y_txt.Size = New System.Drawing.Size(110, 20)
        Me.Y_txt.TabIndex = 3
        '
        'MB_lbl
        '
        Me.MB_lbl.AutoSize = True
        Me.MB_lbl.Location = New System.Drawing.Point(19, 26)
        Me.MB_lbl.Name = "MB_lbl"
        Me.MB_lbl.Size = New System.Drawing.Size(76, 13)
        Me.MB_lbl.TabIndex = 4
        Me.MB_lbl.Text = "Mouse Button:"
        '
        'Keyboard_gbx
        '
        Me.Keyboard_gbx.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Keyboard_gbx.Controls.Add(Me.Message_lbl)
        Me.Keyboard_gbx.Controls.Add(Me.Enter_chk)
        Me.Keyboard_gbx.Controls.Add(Me.Message_txt)
        Me.Keyboard_gbx.Enabled = False
        Me.Keyboard_gbx.Location = New System.Drawing.Point(205, 16)
        Me.Keyboard_gbx.Name = "Keyboard_gbx"
        Me.Keyboard_gbx.Size = New System.Drawing.Size(193, 204)
        Me.Keyboard_gbx.TabIndex = 14
        Me.Keyboard_gbx.TabStop = False
        Me.Keyboard_gbx.Text = "Keyboard Input"
        '
        'Message_lbl
        '
        Me.Message_lbl.AutoSize = True
        Me.Message_lbl.Location = New System.Drawing.Point(6, 27)
        Me.Message_lbl.Name = "Message_lbl"
        Me.Message_lbl.Size = New System.Drawing.Size(53, 13)
        Me.Message_lbl.TabIndex = 10
        Me.Message_lbl.Text = "Message:"
        '
        'Enter_chk
        '
        Me.Enter_chk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Enter_chk.AutoSize = True
        Me.Enter_chk.Location = New System.Drawing.Point(9, 178)
        Me.Enter_chk.Name = "Enter_chk"
        Me.Enter_chk.Size = New System.Drawing.Size(108, 17)
        Me.Enter_chk.TabIndex = 11
        Me.Enter_chk.Text = "Press 'Enter' after"
        Me.Enter_chk.UseVisualStyleBackColor = True
        '
        'Message_txt
        '
        Me.Message_txt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Message_txt.Location = New System.Drawing.Point(9, 44)
        Me.Message_txt.Multiline = True
        Me.Message_txt.Name = "Message_txt"
        Me.Message_txt.Size = New System.Drawing.Size(173, 127)
        Me.Message_txt.TabIndex = 9
        '
        'Code_tbp
        '
        Me.Code_tbp.Controls.Add(Me.SaveCode_btn)
        Me.Code_tbp.Controls.Add(Me.Code_txt)
        Me.Code_tbp.Location = New System.Drawing.Point(4, 22)
        Me.Code_tbp.Name = "Code_tbp"
        Me.Code_tbp.Padding = New System.Windows.Forms.Padding(3)
        Me.Code_tbp.Size = New System.Drawing.Size(418, 333)
        Me.Code_tbp.TabIndex = 1
        Me.Code_tbp.Text = "Code"
        Me.Code_tbp.UseVisualStyleBackColor = True
        '
        'SaveCode_btn
        '
        Me.SaveCode_btn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveCode_btn.Location = New System.Drawing.Point(337, 304)
        Me.SaveCode_btn.Name = "SaveCode_btn"
        Me.SaveCode_btn.Size = New System.Drawing.Size(75, 23)
        Me.SaveCode_btn.TabIndex = 1
        Me.SaveCode_btn.Text = "Save"
        Me.SaveCode_btn.UseVisualStyleBackColor = True
        '
        'Code_txt
        '
        Me.Code_txt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Code_txt.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Code_txt.ForeColor = System.Drawing.Color.ForestGreen
        Me.Code_txt.Location = New System.Drawing.Point(6, 6)
        Me.Code_txt.Multiline = True
        Me.Code_txt.Name = "Code_txt"
        Me.Code_txt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Code_txt.Size = New System.Drawing.Size(406, 292)
        Me.Code_txt.TabIndex = 0
        '
        'Actions_pnl
        '
        Me.Actions_pnl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Actions_pnl.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Actions_pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Actions_pnl.Controls.Add(Me.ActionCount_lbl)
        Me.Actions_pnl.Controls.Add(Me.Refresh_btn)
        Me.Actions_pnl.Controls.Add(Me.Cords_lbl)
        Me.Actions_pnl.Controls.Add(Me.Actions_lbx)
        Me.Actions_pnl.Location = New System.Drawing.Point(444, 24)
        Me.Actions_pnl.Name = "Actions_pnl"
        Me.Actions_pnl.Size = New System.Drawing.Size(132, 374)
        Me.Actions_pnl.TabIndex = 2
        '
        'ActionCount_lbl
        '
        Me.ActionCount_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActionCount_lbl.AutoSize = True
        Me.ActionCount_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionCount_lbl.ForeColor = System.Drawing.Color.Gray
        Me.ActionCount_lbl.Location = New System.Drawing.Point(4, 351)
        Me.ActionCount_lbl.Name = "ActionCount_lbl"
        Me.ActionCount_lbl.Size = New System.Drawing.Size(57, 13)
        Me.ActionCount_lbl.TabIndex = 19
        Me.ActionCount_lbl.Text = "0 Action(s)"
        '
        'Refresh_btn
        '
        Me.Refresh_btn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Refresh_btn.Image = My.Resources.Resources.redo_16
        Me.Refresh_btn.Location = New System.Drawing.Point(97, 337)
        Me.Refresh_btn.Name = "Refresh_btn"
        Me.Refresh_btn.Size = New System.Drawing.Size(28, 29)
        Me.Refresh_btn.TabIndex = 18
        Me.Refresh_btn.UseVisualStyleBackColor = True
        '
        'Cords_lbl
        '
        Me.Cords_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cords_lbl.AutoSize = True
        Me.Cords_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cords_lbl.Location = New System.Drawing.Point(3, 337)
        Me.Cords_lbl.Name = "Cords_lbl"
        Me.Cords_lbl.Size = New System.Drawing.Size(39, 13)
        Me.Cords_lbl.TabIndex = 17
        Me.Cords_lbl.Text = "Label1"
        '
        'Actions_lbx
        '
        Me.Actions_lbx.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Actions_lbx.FormattingEnabled = True
        Me.Actions_lbx.Location = New System.Drawing.Point(3, 3)
        Me.Actions_lbx.Name = "Actions_lbx"
        Me.Actions_lbx.ScrollAlwaysVisible = True
        Me.Actions_lbx.Size = New System.Drawing.Size(122, 329)
        Me.Actions_lbx.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Ixvotec Project Files|*.txt|All files|*.*"
        Me.OpenFileDialog1.Title = "Open Ixvotec Project"
        '
        'Play_tmr
        '
        Me.Play_tmr.Interval = 3000
        '
        'Cords_tmr
        '
        Me.Cords_tmr.Enabled = True
        Me.Cords_tmr.Interval = 10
        '
        'Main_frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(576, 398)
        Me.Controls.Add(Me.Actions_pnl)
        Me.Controls.Add(Me.Main_tbc)
        Me.Controls.Add(Me.Main_mst)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.Main_mst
        Me.MinimumSize = New System.Drawing.Size(568, 373)
        Me.Name = "Main_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GarvoRa"
        Me.TopMost = True
        Me.Main_mst.ResumeLayout(False)
        Me.Main_mst.PerformLayout()
        Me.Main_tbc.ResumeLayout(False)
        Me.Design_tbp.ResumeLayout(False)
        Me.Universal_gbx.ResumeLayout(False)
        Me.Universal_gbx.PerformLayout()
        Me.Click_gbx.ResumeLayout(False)
        Me.Click_gbx.PerformLayout()
        Me.Keyboard_gbx.ResumeLayout(False)
        Me.Keyboard_gbx.PerformLayout()
        Me.Code_tbp.ResumeLayout(False)
        Me.Code_tbp.PerformLayout()
        Me.Actions_pnl.ResumeLayout(False)
        Me.Actions_pnl.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Main_mst As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MouseClickToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeyboardInputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Main_tbc As System.Windows.Forms.TabControl
    Friend WithEvents Design_tbp As System.Windows.Forms.TabPage
    Friend WithEvents Code_tbp As System.Windows.Forms.TabPage
    Friend WithEvents Actions_pnl As System.Windows.Forms.Panel
    Friend WithEvents Actions_lbx As System.Windows.Forms.ListBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MB_lbl As System.Windows.Forms.Label
    Friend WithEvents Y_txt As System.Windows.Forms.TextBox
    Friend WithEvents X_txt As System.Windows.Forms.TextBox
    Friend WithEvents X_lbl As System.Windows.Forms.Label
    Friend WithEvents Save_btn As System.Windows.Forms.Button
    Friend WithEvents MouseButton_cmb As System.Windows.Forms.ComboBox
    Friend WithEvents ProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Delay_txt As System.Windows.Forms.TextBox
    Friend WithEvents Delay_lbl As System.Windows.Forms.Label
    Friend WithEvents Message_lbl As System.Windows.Forms.Label
    Friend WithEvents Message_txt As System.Windows.Forms.TextBox
    Friend WithEvents Code_txt As System.Windows.Forms.TextBox
    Friend WithEvents Enter_chk As System.Windows.Forms.CheckBox
    Friend WithEvents Universal_gbx As System.Windows.Forms.GroupBox
    Friend WithEvents Click_gbx As System.Windows.Forms.GroupBox
    Friend WithEvents Keyboard_gbx As System.Windows.Forms.GroupBox
    Friend WithEvents Y_lbl As System.Windows.Forms.Label
    Friend WithEvents Play_tmr As System.Windows.Forms.Timer
    Friend WithEvents Stop_btn As System.Windows.Forms.Button
    Friend WithEvents Play_btn As System.Windows.Forms.Button
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cords_lbl As System.Windows.Forms.Label
    Friend WithEvents Cords_tmr As System.Windows.Forms.Timer
    Friend WithEvents ShortcutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaptureCordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Refresh_btn As System.Windows.Forms.Button
    Friend WithEvents ActionCount_lbl As System.Windows.Forms.Label
    Friend WithEvents SaveCode_btn As System.Windows.Forms.Button

End Class
