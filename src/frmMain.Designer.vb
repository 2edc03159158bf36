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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktivierungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.grpModality = New System.Windows.Forms.GroupBox()
        Me.rdbMod6 = New System.Windows.Forms.RadioButton()
        Me.rdbMod5 = New System.Windows.Forms.RadioButton()
        Me.rdbMod4 = New System.Windows.Forms.RadioButton()
        Me.rdbMod3 = New System.Windows.Forms.RadioButton()
        Me.rdbMod2 = New System.Windows.Forms.RadioButton()
        Me.rdbMod1 = New System.Windows.Forms.RadioButton()
        Me.lvwBodyparts = New System.Windows.Forms.ListView()
        Me.lvwAddBodyparts = New System.Windows.Forms.ListView()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpSearch = New System.Windows.Forms.GroupBox()
        Me.txtBodypart = New System.Windows.Forms.TextBox()
        Me.txtToken = New System.Windows.Forms.TextBox()
        Me.lblBodypart = New System.Windows.Forms.Label()
        Me.lblToken = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.btnView = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.grpModality.SuspendLayout()
        Me.grpSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.EinstellungenToolStripMenuItem, Me.AktivierungToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(798, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'AktivierungToolStripMenuItem
        '
        Me.AktivierungToolStripMenuItem.Name = "AktivierungToolStripMenuItem"
        Me.AktivierungToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.AktivierungToolStripMenuItem.Text = "Aktivierung"
        Me.AktivierungToolStripMenuItem.Visible = False
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.Transparent
        Me.lblID.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lblID.Location = New System.Drawing.Point(12, 32)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(227, 24)
        Me.lblID.TabIndex = 1
        Me.lblID.Text = "ID:"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(245, 32)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(541, 24)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Name:"
        '
        'grpModality
        '
        Me.grpModality.Controls.Add(Me.rdbMod6)
        Me.grpModality.Controls.Add(Me.rdbMod5)
        Me.grpModality.Controls.Add(Me.rdbMod4)
        Me.grpModality.Controls.Add(Me.rdbMod3)
        Me.grpModality.Controls.Add(Me.rdbMod2)
        Me.grpModality.Controls.Add(Me.rdbMod1)
        Me.grpModality.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.grpModality.Location = New System.Drawing.Point(12, 59)
        Me.grpModality.Name = "grpModality"
        Me.grpModality.Size = New System.Drawing.Size(271, 98)
        Me.grpModality.TabIndex = 3
        Me.grpModality.TabStop = False
        Me.grpModality.Text = "Modalitäten"
        '
        'rdbMod6
        '
        Me.rdbMod6.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbMod6.BackColor = System.Drawing.Color.Transparent
        Me.rdbMod6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rdbMod6.Location = New System.Drawing.Point(182, 58)
        Me.rdbMod6.Name = "rdbMod6"
        Me.rdbMod6.Size = New System.Drawing.Size(82, 33)
        Me.rdbMod6.TabIndex = 5
        Me.rdbMod6.TabStop = True
        Me.rdbMod6.Text = "Modalität 6"
        Me.rdbMod6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbMod6.UseCompatibleTextRendering = True
        Me.rdbMod6.UseVisualStyleBackColor = False
        '
        'rdbMod5
        '
        Me.rdbMod5.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbMod5.BackColor = System.Drawing.Color.Transparent
        Me.rdbMod5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rdbMod5.Location = New System.Drawing.Point(94, 58)
        Me.rdbMod5.Name = "rdbMod5"
        Me.rdbMod5.Size = New System.Drawing.Size(82, 33)
        Me.rdbMod5.TabIndex = 4
        Me.rdbMod5.TabStop = True
        Me.rdbMod5.Text = "Modalität 5"
        Me.rdbMod5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbMod5.UseCompatibleTextRendering = True
        Me.rdbMod5.UseVisualStyleBackColor = False
        '
        'rdbMod4
        '
        Me.rdbMod4.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbMod4.BackColor = System.Drawing.Color.Transparent
        Me.rdbMod4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rdbMod4.Location = New System.Drawing.Point(6, 58)
        Me.rdbMod4.Name = "rdbMod4"
        Me.rdbMod4.Size = New System.Drawing.Size(82, 33)
        Me.rdbMod4.TabIndex = 3
        Me.rdbMod4.TabStop = True
        Me.rdbMod4.Text = "Modalität 4"
        Me.rdbMod4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbMod4.UseCompatibleTextRendering = True
        Me.rdbMod4.UseVisualStyleBackColor = False
        '
        'rdbMod3
        '
        Me.rdbMod3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbMod3.BackColor = System.Drawing.Color.Transparent
        Me.rdbMod3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rdbMod3.Location = New System.Drawing.Point(182, 19)
        Me.rdbMod3.Name = "rdbMod3"
        Me.rdbMod3.Size = New System.Drawing.Size(82, 33)
        Me.rdbMod3.TabIndex = 2
        Me.rdbMod3.TabStop = True
        Me.rdbMod3.Text = "Modalität 3"
        Me.rdbMod3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbMod3.UseCompatibleTextRendering = True
        Me.rdbMod3.UseVisualStyleBackColor = False
        '
        'rdbMod2
        '
        Me.rdbMod2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbMod2.BackColor = System.Drawing.Color.Transparent
        Me.rdbMod2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rdbMod2.Location = New System.Drawing.Point(94, 19)
        Me.rdbMod2.Name = "rdbMod2"
        Me.rdbMod2.Size = New System.Drawing.Size(82, 33)
        Me.rdbMod2.TabIndex = 1
        Me.rdbMod2.TabStop = True
        Me.rdbMod2.Text = "Modalität 2"
        Me.rdbMod2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbMod2.UseCompatibleTextRendering = True
        Me.rdbMod2.UseVisualStyleBackColor = False
        '
        'rdbMod1
        '
        Me.rdbMod1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbMod1.BackColor = System.Drawing.Color.Transparent
        Me.rdbMod1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rdbMod1.Location = New System.Drawing.Point(6, 19)
        Me.rdbMod1.Name = "rdbMod1"
        Me.rdbMod1.Size = New System.Drawing.Size(82, 33)
        Me.rdbMod1.TabIndex = 0
        Me.rdbMod1.TabStop = True
        Me.rdbMod1.Text = "Modalität 1"
        Me.rdbMod1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbMod1.UseCompatibleTextRendering = True
        Me.rdbMod1.UseVisualStyleBackColor = False
        '
        'lvwBodyparts
        '
        Me.lvwBodyparts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lvwBodyparts.Location = New System.Drawing.Point(12, 195)
        Me.lvwBodyparts.MultiSelect = False
        Me.lvwBodyparts.Name = "lvwBodyparts"
        Me.lvwBodyparts.Size = New System.Drawing.Size(774, 229)
        Me.lvwBodyparts.TabIndex = 7
        Me.lvwBodyparts.UseCompatibleStateImageBehavior = False
        Me.lvwBodyparts.View = System.Windows.Forms.View.Details
        '
        'lvwAddBodyparts
        '
        Me.lvwAddBodyparts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwAddBodyparts.Location = New System.Drawing.Point(12, 430)
        Me.lvwAddBodyparts.MultiSelect = False
        Me.lvwAddBodyparts.Name = "lvwAddBodyparts"
        Me.lvwAddBodyparts.Size = New System.Drawing.Size(774, 154)
        Me.lvwAddBodyparts.TabIndex = 8
        Me.lvwAddBodyparts.UseCompatibleStateImageBehavior = False
        Me.lvwAddBodyparts.View = System.Windows.Forms.View.Details
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(402, 590)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(384, 57)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "Übernehmen"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.txtBodypart)
        Me.grpSearch.Controls.Add(Me.txtToken)
        Me.grpSearch.Controls.Add(Me.lblBodypart)
        Me.grpSearch.Controls.Add(Me.lblToken)
        Me.grpSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.grpSearch.Location = New System.Drawing.Point(289, 59)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(497, 98)
        Me.grpSearch.TabIndex = 4
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "Kürzel && Suche"
        '
        'txtBodypart
        '
        Me.txtBodypart.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txtBodypart.Location = New System.Drawing.Point(102, 58)
        Me.txtBodypart.Name = "txtBodypart"
        Me.txtBodypart.Size = New System.Drawing.Size(389, 26)
        Me.txtBodypart.TabIndex = 3
        '
        'txtToken
        '
        Me.txtToken.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txtToken.Location = New System.Drawing.Point(102, 26)
        Me.txtToken.Name = "txtToken"
        Me.txtToken.Size = New System.Drawing.Size(92, 26)
        Me.txtToken.TabIndex = 1
        Me.txtToken.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblBodypart
        '
        Me.lblBodypart.AutoSize = True
        Me.lblBodypart.BackColor = System.Drawing.Color.Transparent
        Me.lblBodypart.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lblBodypart.Location = New System.Drawing.Point(6, 61)
        Me.lblBodypart.Name = "lblBodypart"
        Me.lblBodypart.Size = New System.Drawing.Size(90, 19)
        Me.lblBodypart.TabIndex = 2
        Me.lblBodypart.Text = "Körperteil:"
        Me.lblBodypart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblToken
        '
        Me.lblToken.AutoSize = True
        Me.lblToken.BackColor = System.Drawing.Color.Transparent
        Me.lblToken.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lblToken.Location = New System.Drawing.Point(31, 29)
        Me.lblToken.Name = "lblToken"
        Me.lblToken.Size = New System.Drawing.Size(65, 19)
        Me.lblToken.TabIndex = 0
        Me.lblToken.Text = "Kürzel:"
        Me.lblToken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComment
        '
        Me.txtComment.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txtComment.Location = New System.Drawing.Point(124, 163)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(656, 26)
        Me.txtComment.TabIndex = 6
        '
        'lblComment
        '
        Me.lblComment.AutoSize = True
        Me.lblComment.BackColor = System.Drawing.Color.Transparent
        Me.lblComment.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lblComment.Location = New System.Drawing.Point(14, 166)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(104, 19)
        Me.lblComment.TabIndex = 5
        Me.lblComment.Text = "Kommentar:"
        Me.lblComment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnView
        '
        Me.btnView.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btnView.Location = New System.Drawing.Point(12, 590)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(384, 57)
        Me.btnView.TabIndex = 10
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnView
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(798, 659)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.grpSearch)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lvwAddBodyparts)
        Me.Controls.Add(Me.lvwBodyparts)
        Me.Controls.Add(Me.grpModality)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Achill"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpModality.ResumeLayout(False)
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AktivierungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents grpModality As System.Windows.Forms.GroupBox
    Friend WithEvents rdbMod1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMod6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMod5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMod4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMod3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMod2 As System.Windows.Forms.RadioButton
    Friend WithEvents lvwBodyparts As System.Windows.Forms.ListView
    Friend WithEvents lvwAddBodyparts As System.Windows.Forms.ListView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpSearch As System.Windows.Forms.GroupBox
    Friend WithEvents txtBodypart As System.Windows.Forms.TextBox
    Friend WithEvents txtToken As System.Windows.Forms.TextBox
    Friend WithEvents lblBodypart As System.Windows.Forms.Label
    Friend WithEvents lblToken As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents lblComment As System.Windows.Forms.Label
    Friend WithEvents btnView As System.Windows.Forms.Button

End Class
