<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.grpModality = New System.Windows.Forms.GroupBox()
        Me.chkMod6 = New System.Windows.Forms.CheckBox()
        Me.chkMod5 = New System.Windows.Forms.CheckBox()
        Me.txtMod6 = New System.Windows.Forms.TextBox()
        Me.txtMod5 = New System.Windows.Forms.TextBox()
        Me.chkMod4 = New System.Windows.Forms.CheckBox()
        Me.chkMod3 = New System.Windows.Forms.CheckBox()
        Me.chkMod2 = New System.Windows.Forms.CheckBox()
        Me.chkMod1 = New System.Windows.Forms.CheckBox()
        Me.lblMod6 = New System.Windows.Forms.Label()
        Me.lblMod5 = New System.Windows.Forms.Label()
        Me.lblMod4 = New System.Windows.Forms.Label()
        Me.txtMod4 = New System.Windows.Forms.TextBox()
        Me.txtMod3 = New System.Windows.Forms.TextBox()
        Me.txtMod2 = New System.Windows.Forms.TextBox()
        Me.lblMod3 = New System.Windows.Forms.Label()
        Me.txtMod1 = New System.Windows.Forms.TextBox()
        Me.lblMod2 = New System.Windows.Forms.Label()
        Me.lblMod1 = New System.Windows.Forms.Label()
        Me.grpGeneral = New System.Windows.Forms.GroupBox()
        Me.txtCommentField = New System.Windows.Forms.TextBox()
        Me.lblCommentField = New System.Windows.Forms.Label()
        Me.chkOneGDT = New System.Windows.Forms.CheckBox()
        Me.rdbDRFactory = New System.Windows.Forms.RadioButton()
        Me.rdbKonica = New System.Windows.Forms.RadioButton()
        Me.lblPrefix = New System.Windows.Forms.Label()
        Me.txtAccessionNumber = New System.Windows.Forms.TextBox()
        Me.chkAccessionNumber = New System.Windows.Forms.CheckBox()
        Me.txtSuffix = New System.Windows.Forms.TextBox()
        Me.lblSuffix = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnSelectBodyparts = New System.Windows.Forms.Button()
        Me.fbdGDT = New System.Windows.Forms.FolderBrowserDialog()
        Me.grpGDTFile = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPasswordTarget = New System.Windows.Forms.MaskedTextBox()
        Me.txtUsernameTarget = New System.Windows.Forms.TextBox()
        Me.lblPasswordSource = New System.Windows.Forms.Label()
        Me.lblUsernameSource = New System.Windows.Forms.Label()
        Me.txtPasswordSource = New System.Windows.Forms.MaskedTextBox()
        Me.txtUsernameSource = New System.Windows.Forms.TextBox()
        Me.txtTargetNet = New System.Windows.Forms.TextBox()
        Me.lblTargetChar = New System.Windows.Forms.Label()
        Me.chkTargetNet = New System.Windows.Forms.CheckBox()
        Me.txtSourceNet = New System.Windows.Forms.TextBox()
        Me.lblSourceChar = New System.Windows.Forms.Label()
        Me.chkSourceNet = New System.Windows.Forms.CheckBox()
        Me.btnSourcePath = New System.Windows.Forms.Button()
        Me.btnTargetPath = New System.Windows.Forms.Button()
        Me.txtTargetPath = New System.Windows.Forms.TextBox()
        Me.lblTargetPath = New System.Windows.Forms.Label()
        Me.txtSourcePath = New System.Windows.Forms.TextBox()
        Me.lblSourcePath = New System.Windows.Forms.Label()
        Me.grpView = New System.Windows.Forms.GroupBox()
        Me.btnViewInterpreter = New System.Windows.Forms.Button()
        Me.txtViewInterpreter = New System.Windows.Forms.TextBox()
        Me.lblViewInterpreter = New System.Windows.Forms.Label()
        Me.btnViewPath = New System.Windows.Forms.Button()
        Me.txtViewPath = New System.Windows.Forms.TextBox()
        Me.lblViewPath = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxIP = New System.Windows.Forms.TextBox()
        Me.CheckBoxParis = New System.Windows.Forms.CheckBox()
        Me.TextBoxPort = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grpModality.SuspendLayout()
        Me.grpGeneral.SuspendLayout()
        Me.grpGDTFile.SuspendLayout()
        Me.grpView.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpModality
        '
        Me.grpModality.Controls.Add(Me.chkMod6)
        Me.grpModality.Controls.Add(Me.chkMod5)
        Me.grpModality.Controls.Add(Me.txtMod6)
        Me.grpModality.Controls.Add(Me.txtMod5)
        Me.grpModality.Controls.Add(Me.chkMod4)
        Me.grpModality.Controls.Add(Me.chkMod3)
        Me.grpModality.Controls.Add(Me.chkMod2)
        Me.grpModality.Controls.Add(Me.chkMod1)
        Me.grpModality.Controls.Add(Me.lblMod6)
        Me.grpModality.Controls.Add(Me.lblMod5)
        Me.grpModality.Controls.Add(Me.lblMod4)
        Me.grpModality.Controls.Add(Me.txtMod4)
        Me.grpModality.Controls.Add(Me.txtMod3)
        Me.grpModality.Controls.Add(Me.txtMod2)
        Me.grpModality.Controls.Add(Me.lblMod3)
        Me.grpModality.Controls.Add(Me.txtMod1)
        Me.grpModality.Controls.Add(Me.lblMod2)
        Me.grpModality.Controls.Add(Me.lblMod1)
        Me.grpModality.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.grpModality.Location = New System.Drawing.Point(509, 12)
        Me.grpModality.Name = "grpModality"
        Me.grpModality.Size = New System.Drawing.Size(270, 191)
        Me.grpModality.TabIndex = 1
        Me.grpModality.TabStop = False
        Me.grpModality.Text = "Modalitäten"
        '
        'chkMod6
        '
        Me.chkMod6.AutoSize = True
        Me.chkMod6.BackColor = System.Drawing.Color.Transparent
        Me.chkMod6.Location = New System.Drawing.Point(144, 170)
        Me.chkMod6.Name = "chkMod6"
        Me.chkMod6.Size = New System.Drawing.Size(105, 18)
        Me.chkMod6.TabIndex = 17
        Me.chkMod6.Text = "ohne Körperteile"
        Me.chkMod6.UseVisualStyleBackColor = False
        '
        'chkMod5
        '
        Me.chkMod5.AutoSize = True
        Me.chkMod5.BackColor = System.Drawing.Color.Transparent
        Me.chkMod5.Location = New System.Drawing.Point(9, 170)
        Me.chkMod5.Name = "chkMod5"
        Me.chkMod5.Size = New System.Drawing.Size(105, 18)
        Me.chkMod5.TabIndex = 14
        Me.chkMod5.Text = "ohne Körperteile"
        Me.chkMod5.UseVisualStyleBackColor = False
        '
        'txtMod6
        '
        Me.txtMod6.Location = New System.Drawing.Point(144, 150)
        Me.txtMod6.Name = "txtMod6"
        Me.txtMod6.Size = New System.Drawing.Size(116, 20)
        Me.txtMod6.TabIndex = 16
        '
        'txtMod5
        '
        Me.txtMod5.Location = New System.Drawing.Point(9, 150)
        Me.txtMod5.Name = "txtMod5"
        Me.txtMod5.Size = New System.Drawing.Size(116, 20)
        Me.txtMod5.TabIndex = 13
        '
        'chkMod4
        '
        Me.chkMod4.AutoSize = True
        Me.chkMod4.BackColor = System.Drawing.Color.Transparent
        Me.chkMod4.Location = New System.Drawing.Point(144, 112)
        Me.chkMod4.Name = "chkMod4"
        Me.chkMod4.Size = New System.Drawing.Size(105, 18)
        Me.chkMod4.TabIndex = 11
        Me.chkMod4.Text = "ohne Körperteile"
        Me.chkMod4.UseVisualStyleBackColor = False
        '
        'chkMod3
        '
        Me.chkMod3.AutoSize = True
        Me.chkMod3.BackColor = System.Drawing.Color.Transparent
        Me.chkMod3.Location = New System.Drawing.Point(9, 112)
        Me.chkMod3.Name = "chkMod3"
        Me.chkMod3.Size = New System.Drawing.Size(105, 18)
        Me.chkMod3.TabIndex = 8
        Me.chkMod3.Text = "ohne Körperteile"
        Me.chkMod3.UseVisualStyleBackColor = False
        '
        'chkMod2
        '
        Me.chkMod2.AutoSize = True
        Me.chkMod2.BackColor = System.Drawing.Color.Transparent
        Me.chkMod2.Location = New System.Drawing.Point(144, 54)
        Me.chkMod2.Name = "chkMod2"
        Me.chkMod2.Size = New System.Drawing.Size(105, 18)
        Me.chkMod2.TabIndex = 5
        Me.chkMod2.Text = "ohne Körperteile"
        Me.chkMod2.UseVisualStyleBackColor = False
        '
        'chkMod1
        '
        Me.chkMod1.AutoSize = True
        Me.chkMod1.BackColor = System.Drawing.Color.Transparent
        Me.chkMod1.Location = New System.Drawing.Point(9, 54)
        Me.chkMod1.Name = "chkMod1"
        Me.chkMod1.Size = New System.Drawing.Size(105, 18)
        Me.chkMod1.TabIndex = 2
        Me.chkMod1.Text = "ohne Körperteile"
        Me.chkMod1.UseVisualStyleBackColor = False
        '
        'lblMod6
        '
        Me.lblMod6.AutoSize = True
        Me.lblMod6.BackColor = System.Drawing.Color.Transparent
        Me.lblMod6.Location = New System.Drawing.Point(141, 133)
        Me.lblMod6.Name = "lblMod6"
        Me.lblMod6.Size = New System.Drawing.Size(73, 14)
        Me.lblMod6.TabIndex = 15
        Me.lblMod6.Text = "Button 6 Text:"
        '
        'lblMod5
        '
        Me.lblMod5.AutoSize = True
        Me.lblMod5.BackColor = System.Drawing.Color.Transparent
        Me.lblMod5.Location = New System.Drawing.Point(6, 133)
        Me.lblMod5.Name = "lblMod5"
        Me.lblMod5.Size = New System.Drawing.Size(73, 14)
        Me.lblMod5.TabIndex = 12
        Me.lblMod5.Text = "Button 5 Text:"
        '
        'lblMod4
        '
        Me.lblMod4.AutoSize = True
        Me.lblMod4.BackColor = System.Drawing.Color.Transparent
        Me.lblMod4.Location = New System.Drawing.Point(141, 75)
        Me.lblMod4.Name = "lblMod4"
        Me.lblMod4.Size = New System.Drawing.Size(73, 14)
        Me.lblMod4.TabIndex = 9
        Me.lblMod4.Text = "Button 4 Text:"
        '
        'txtMod4
        '
        Me.txtMod4.Location = New System.Drawing.Point(144, 92)
        Me.txtMod4.Name = "txtMod4"
        Me.txtMod4.Size = New System.Drawing.Size(116, 20)
        Me.txtMod4.TabIndex = 10
        '
        'txtMod3
        '
        Me.txtMod3.Location = New System.Drawing.Point(9, 92)
        Me.txtMod3.Name = "txtMod3"
        Me.txtMod3.Size = New System.Drawing.Size(116, 20)
        Me.txtMod3.TabIndex = 7
        '
        'txtMod2
        '
        Me.txtMod2.Location = New System.Drawing.Point(144, 33)
        Me.txtMod2.Name = "txtMod2"
        Me.txtMod2.Size = New System.Drawing.Size(116, 20)
        Me.txtMod2.TabIndex = 4
        '
        'lblMod3
        '
        Me.lblMod3.AutoSize = True
        Me.lblMod3.BackColor = System.Drawing.Color.Transparent
        Me.lblMod3.Location = New System.Drawing.Point(6, 75)
        Me.lblMod3.Name = "lblMod3"
        Me.lblMod3.Size = New System.Drawing.Size(73, 14)
        Me.lblMod3.TabIndex = 6
        Me.lblMod3.Text = "Button 3 Text:"
        '
        'txtMod1
        '
        Me.txtMod1.Location = New System.Drawing.Point(9, 33)
        Me.txtMod1.Name = "txtMod1"
        Me.txtMod1.Size = New System.Drawing.Size(116, 20)
        Me.txtMod1.TabIndex = 1
        '
        'lblMod2
        '
        Me.lblMod2.AutoSize = True
        Me.lblMod2.BackColor = System.Drawing.Color.Transparent
        Me.lblMod2.Location = New System.Drawing.Point(141, 16)
        Me.lblMod2.Name = "lblMod2"
        Me.lblMod2.Size = New System.Drawing.Size(107, 14)
        Me.lblMod2.TabIndex = 3
        Me.lblMod2.Text = "Röntgen Button Text:"
        '
        'lblMod1
        '
        Me.lblMod1.AutoSize = True
        Me.lblMod1.BackColor = System.Drawing.Color.Transparent
        Me.lblMod1.Location = New System.Drawing.Point(6, 16)
        Me.lblMod1.Name = "lblMod1"
        Me.lblMod1.Size = New System.Drawing.Size(92, 14)
        Me.lblMod1.TabIndex = 0
        Me.lblMod1.Text = "Scan Button Text:"
        '
        'grpGeneral
        '
        Me.grpGeneral.Controls.Add(Me.txtCommentField)
        Me.grpGeneral.Controls.Add(Me.lblCommentField)
        Me.grpGeneral.Controls.Add(Me.chkOneGDT)
        Me.grpGeneral.Controls.Add(Me.rdbDRFactory)
        Me.grpGeneral.Controls.Add(Me.rdbKonica)
        Me.grpGeneral.Controls.Add(Me.lblPrefix)
        Me.grpGeneral.Controls.Add(Me.txtAccessionNumber)
        Me.grpGeneral.Controls.Add(Me.chkAccessionNumber)
        Me.grpGeneral.Controls.Add(Me.txtSuffix)
        Me.grpGeneral.Controls.Add(Me.lblSuffix)
        Me.grpGeneral.Location = New System.Drawing.Point(12, 209)
        Me.grpGeneral.Name = "grpGeneral"
        Me.grpGeneral.Size = New System.Drawing.Size(270, 177)
        Me.grpGeneral.TabIndex = 2
        Me.grpGeneral.TabStop = False
        Me.grpGeneral.Text = "Allgemein"
        '
        'txtCommentField
        '
        Me.txtCommentField.Location = New System.Drawing.Point(94, 149)
        Me.txtCommentField.Name = "txtCommentField"
        Me.txtCommentField.Size = New System.Drawing.Size(51, 20)
        Me.txtCommentField.TabIndex = 11
        '
        'lblCommentField
        '
        Me.lblCommentField.AutoSize = True
        Me.lblCommentField.Location = New System.Drawing.Point(6, 152)
        Me.lblCommentField.Name = "lblCommentField"
        Me.lblCommentField.Size = New System.Drawing.Size(82, 14)
        Me.lblCommentField.TabIndex = 10
        Me.lblCommentField.Text = "Kommentarfeld:"
        '
        'chkOneGDT
        '
        Me.chkOneGDT.AutoSize = True
        Me.chkOneGDT.Location = New System.Drawing.Point(9, 117)
        Me.chkOneGDT.Name = "chkOneGDT"
        Me.chkOneGDT.Size = New System.Drawing.Size(220, 32)
        Me.chkOneGDT.TabIndex = 9
        Me.chkOneGDT.Text = "Erzeuge nur eine Datei für den Patienten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(nur in " & _
    "Verbindung mit DR-Factory) "
        Me.chkOneGDT.UseVisualStyleBackColor = True
        '
        'rdbDRFactory
        '
        Me.rdbDRFactory.AutoSize = True
        Me.rdbDRFactory.Location = New System.Drawing.Point(9, 93)
        Me.rdbDRFactory.Name = "rdbDRFactory"
        Me.rdbDRFactory.Size = New System.Drawing.Size(80, 18)
        Me.rdbDRFactory.TabIndex = 8
        Me.rdbDRFactory.TabStop = True
        Me.rdbDRFactory.Text = "DR-Factory"
        Me.rdbDRFactory.UseVisualStyleBackColor = True
        '
        'rdbKonica
        '
        Me.rdbKonica.AutoSize = True
        Me.rdbKonica.Location = New System.Drawing.Point(9, 69)
        Me.rdbKonica.Name = "rdbKonica"
        Me.rdbKonica.Size = New System.Drawing.Size(58, 18)
        Me.rdbKonica.TabIndex = 7
        Me.rdbKonica.TabStop = True
        Me.rdbKonica.Text = "Konica"
        Me.rdbKonica.UseVisualStyleBackColor = True
        '
        'lblPrefix
        '
        Me.lblPrefix.AutoSize = True
        Me.lblPrefix.Location = New System.Drawing.Point(202, 46)
        Me.lblPrefix.Name = "lblPrefix"
        Me.lblPrefix.Size = New System.Drawing.Size(43, 14)
        Me.lblPrefix.TabIndex = 6
        Me.lblPrefix.Text = "(Prefix)"
        '
        'txtAccessionNumber
        '
        Me.txtAccessionNumber.Location = New System.Drawing.Point(133, 43)
        Me.txtAccessionNumber.Name = "txtAccessionNumber"
        Me.txtAccessionNumber.Size = New System.Drawing.Size(63, 20)
        Me.txtAccessionNumber.TabIndex = 5
        '
        'chkAccessionNumber
        '
        Me.chkAccessionNumber.AutoSize = True
        Me.chkAccessionNumber.Location = New System.Drawing.Point(9, 45)
        Me.chkAccessionNumber.Name = "chkAccessionNumber"
        Me.chkAccessionNumber.Size = New System.Drawing.Size(118, 18)
        Me.chkAccessionNumber.TabIndex = 4
        Me.chkAccessionNumber.Text = "Accession Number"
        Me.chkAccessionNumber.UseVisualStyleBackColor = True
        '
        'txtSuffix
        '
        Me.txtSuffix.Location = New System.Drawing.Point(51, 19)
        Me.txtSuffix.Name = "txtSuffix"
        Me.txtSuffix.Size = New System.Drawing.Size(83, 20)
        Me.txtSuffix.TabIndex = 1
        '
        'lblSuffix
        '
        Me.lblSuffix.AutoSize = True
        Me.lblSuffix.BackColor = System.Drawing.Color.Transparent
        Me.lblSuffix.Location = New System.Drawing.Point(6, 22)
        Me.lblSuffix.Name = "lblSuffix"
        Me.lblSuffix.Size = New System.Drawing.Size(39, 14)
        Me.lblSuffix.TabIndex = 0
        Me.lblSuffix.Text = "Suffix:"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(701, 410)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(620, 410)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnSelectBodyparts
        '
        Me.btnSelectBodyparts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectBodyparts.Location = New System.Drawing.Point(487, 410)
        Me.btnSelectBodyparts.Name = "btnSelectBodyparts"
        Me.btnSelectBodyparts.Size = New System.Drawing.Size(127, 23)
        Me.btnSelectBodyparts.TabIndex = 3
        Me.btnSelectBodyparts.Text = "Bodyparts auswählen"
        Me.btnSelectBodyparts.UseVisualStyleBackColor = True
        '
        'grpGDTFile
        '
        Me.grpGDTFile.Controls.Add(Me.Label1)
        Me.grpGDTFile.Controls.Add(Me.Label2)
        Me.grpGDTFile.Controls.Add(Me.txtPasswordTarget)
        Me.grpGDTFile.Controls.Add(Me.txtUsernameTarget)
        Me.grpGDTFile.Controls.Add(Me.lblPasswordSource)
        Me.grpGDTFile.Controls.Add(Me.lblUsernameSource)
        Me.grpGDTFile.Controls.Add(Me.txtPasswordSource)
        Me.grpGDTFile.Controls.Add(Me.txtUsernameSource)
        Me.grpGDTFile.Controls.Add(Me.txtTargetNet)
        Me.grpGDTFile.Controls.Add(Me.lblTargetChar)
        Me.grpGDTFile.Controls.Add(Me.chkTargetNet)
        Me.grpGDTFile.Controls.Add(Me.txtSourceNet)
        Me.grpGDTFile.Controls.Add(Me.lblSourceChar)
        Me.grpGDTFile.Controls.Add(Me.chkSourceNet)
        Me.grpGDTFile.Controls.Add(Me.btnSourcePath)
        Me.grpGDTFile.Controls.Add(Me.btnTargetPath)
        Me.grpGDTFile.Controls.Add(Me.txtTargetPath)
        Me.grpGDTFile.Controls.Add(Me.lblTargetPath)
        Me.grpGDTFile.Controls.Add(Me.txtSourcePath)
        Me.grpGDTFile.Controls.Add(Me.lblSourcePath)
        Me.grpGDTFile.Location = New System.Drawing.Point(12, 12)
        Me.grpGDTFile.Name = "grpGDTFile"
        Me.grpGDTFile.Size = New System.Drawing.Size(491, 191)
        Me.grpGDTFile.TabIndex = 0
        Me.grpGDTFile.TabStop = False
        Me.grpGDTFile.Text = "GDT-File"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(305, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 14)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Passwort:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(305, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 14)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Benutzername:"
        '
        'txtPasswordTarget
        '
        Me.txtPasswordTarget.Location = New System.Drawing.Point(391, 141)
        Me.txtPasswordTarget.Name = "txtPasswordTarget"
        Me.txtPasswordTarget.Size = New System.Drawing.Size(93, 20)
        Me.txtPasswordTarget.TabIndex = 19
        '
        'txtUsernameTarget
        '
        Me.txtUsernameTarget.Location = New System.Drawing.Point(391, 115)
        Me.txtUsernameTarget.Name = "txtUsernameTarget"
        Me.txtUsernameTarget.Size = New System.Drawing.Size(93, 20)
        Me.txtUsernameTarget.TabIndex = 17
        '
        'lblPasswordSource
        '
        Me.lblPasswordSource.AutoSize = True
        Me.lblPasswordSource.Location = New System.Drawing.Point(305, 62)
        Me.lblPasswordSource.Name = "lblPasswordSource"
        Me.lblPasswordSource.Size = New System.Drawing.Size(57, 14)
        Me.lblPasswordSource.TabIndex = 8
        Me.lblPasswordSource.Text = "Passwort:"
        '
        'lblUsernameSource
        '
        Me.lblUsernameSource.AutoSize = True
        Me.lblUsernameSource.Location = New System.Drawing.Point(305, 36)
        Me.lblUsernameSource.Name = "lblUsernameSource"
        Me.lblUsernameSource.Size = New System.Drawing.Size(80, 14)
        Me.lblUsernameSource.TabIndex = 6
        Me.lblUsernameSource.Text = "Benutzername:"
        '
        'txtPasswordSource
        '
        Me.txtPasswordSource.Location = New System.Drawing.Point(391, 59)
        Me.txtPasswordSource.Name = "txtPasswordSource"
        Me.txtPasswordSource.Size = New System.Drawing.Size(93, 20)
        Me.txtPasswordSource.TabIndex = 9
        '
        'txtUsernameSource
        '
        Me.txtUsernameSource.Location = New System.Drawing.Point(391, 33)
        Me.txtUsernameSource.Name = "txtUsernameSource"
        Me.txtUsernameSource.Size = New System.Drawing.Size(93, 20)
        Me.txtUsernameSource.TabIndex = 7
        '
        'txtTargetNet
        '
        Me.txtTargetNet.Location = New System.Drawing.Point(126, 157)
        Me.txtTargetNet.MaxLength = 1
        Me.txtTargetNet.Name = "txtTargetNet"
        Me.txtTargetNet.Size = New System.Drawing.Size(19, 20)
        Me.txtTargetNet.TabIndex = 15
        '
        'lblTargetChar
        '
        Me.lblTargetChar.AutoSize = True
        Me.lblTargetChar.Location = New System.Drawing.Point(6, 160)
        Me.lblTargetChar.Name = "lblTargetChar"
        Me.lblTargetChar.Size = New System.Drawing.Size(114, 14)
        Me.lblTargetChar.TabIndex = 14
        Me.lblTargetChar.Text = "Laufwerksbuchstabe:"
        '
        'chkTargetNet
        '
        Me.chkTargetNet.AutoSize = True
        Me.chkTargetNet.Location = New System.Drawing.Point(9, 139)
        Me.chkTargetNet.Name = "chkTargetNet"
        Me.chkTargetNet.Size = New System.Drawing.Size(240, 18)
        Me.chkTargetNet.TabIndex = 13
        Me.chkTargetNet.Text = "Automatisches verbinden zum Netzlaufwerk"
        Me.chkTargetNet.UseVisualStyleBackColor = True
        '
        'txtSourceNet
        '
        Me.txtSourceNet.Location = New System.Drawing.Point(126, 72)
        Me.txtSourceNet.MaxLength = 1
        Me.txtSourceNet.Name = "txtSourceNet"
        Me.txtSourceNet.Size = New System.Drawing.Size(19, 20)
        Me.txtSourceNet.TabIndex = 5
        '
        'lblSourceChar
        '
        Me.lblSourceChar.AutoSize = True
        Me.lblSourceChar.Location = New System.Drawing.Point(6, 75)
        Me.lblSourceChar.Name = "lblSourceChar"
        Me.lblSourceChar.Size = New System.Drawing.Size(114, 14)
        Me.lblSourceChar.TabIndex = 4
        Me.lblSourceChar.Text = "Laufwerksbuchstabe:"
        '
        'chkSourceNet
        '
        Me.chkSourceNet.AutoSize = True
        Me.chkSourceNet.Location = New System.Drawing.Point(9, 54)
        Me.chkSourceNet.Name = "chkSourceNet"
        Me.chkSourceNet.Size = New System.Drawing.Size(240, 18)
        Me.chkSourceNet.TabIndex = 3
        Me.chkSourceNet.Text = "Automatisches verbinden zum Netzlaufwerk"
        Me.chkSourceNet.UseVisualStyleBackColor = True
        '
        'btnSourcePath
        '
        Me.btnSourcePath.Image = My.Resources.Resources.lupd_16
        Me.btnSourcePath.Location = New System.Drawing.Point(276, 32)
        Me.btnSourcePath.Name = "btnSourcePath"
        Me.btnSourcePath.Size = New System.Drawing.Size(23, 23)
        Me.btnSourcePath.TabIndex = 2
        Me.btnSourcePath.UseVisualStyleBackColor = True
        '
        'btnTargetPath
        '
        Me.btnTargetPath.Image = My.Resources.Resources.lupd_16
        Me.btnTargetPath.Location = New System.Drawing.Point(276, 114)
        Me.btnTargetPath.Name = "btnTargetPath"
        Me.btnTargetPath.Size = New System.Drawing.Size(23, 23)
        Me.btnTargetPath.TabIndex = 12
        Me.btnTargetPath.UseVisualStyleBackColor = True
        '
        'txtTargetPath
        '
        Me.txtTargetPath.Location = New System.Drawing.Point(9, 115)
        Me.txtTargetPath.Name = "txtTargetPath"
        Me.txtTargetPath.Size = New System.Drawing.Size(261, 20)
        Me.txtTargetPath.TabIndex = 11
        '
        'lblTargetPath
        '
        Me.lblTargetPath.AutoSize = True
        Me.lblTargetPath.BackColor = System.Drawing.Color.Transparent
        Me.lblTargetPath.Location = New System.Drawing.Point(6, 98)
        Me.lblTargetPath.Name = "lblTargetPath"
        Me.lblTargetPath.Size = New System.Drawing.Size(73, 14)
        Me.lblTargetPath.TabIndex = 10
        Me.lblTargetPath.Text = "GDT-Zielpfad:"
        '
        'txtSourcePath
        '
        Me.txtSourcePath.Location = New System.Drawing.Point(9, 33)
        Me.txtSourcePath.Name = "txtSourcePath"
        Me.txtSourcePath.Size = New System.Drawing.Size(261, 20)
        Me.txtSourcePath.TabIndex = 1
        '
        'lblSourcePath
        '
        Me.lblSourcePath.AutoSize = True
        Me.lblSourcePath.BackColor = System.Drawing.Color.Transparent
        Me.lblSourcePath.Location = New System.Drawing.Point(6, 16)
        Me.lblSourcePath.Name = "lblSourcePath"
        Me.lblSourcePath.Size = New System.Drawing.Size(80, 14)
        Me.lblSourcePath.TabIndex = 0
        Me.lblSourcePath.Text = "GDT-Quellpfad:"
        '
        'grpView
        '
        Me.grpView.Controls.Add(Me.btnViewInterpreter)
        Me.grpView.Controls.Add(Me.txtViewInterpreter)
        Me.grpView.Controls.Add(Me.lblViewInterpreter)
        Me.grpView.Controls.Add(Me.btnViewPath)
        Me.grpView.Controls.Add(Me.txtViewPath)
        Me.grpView.Controls.Add(Me.lblViewPath)
        Me.grpView.Location = New System.Drawing.Point(288, 209)
        Me.grpView.Name = "grpView"
        Me.grpView.Size = New System.Drawing.Size(381, 77)
        Me.grpView.TabIndex = 6
        Me.grpView.TabStop = False
        Me.grpView.Text = "Bild direkt öffnen"
        '
        'btnViewInterpreter
        '
        Me.btnViewInterpreter.Image = My.Resources.Resources.lupd_16
        Me.btnViewInterpreter.Location = New System.Drawing.Point(352, 44)
        Me.btnViewInterpreter.Name = "btnViewInterpreter"
        Me.btnViewInterpreter.Size = New System.Drawing.Size(23, 23)
        Me.btnViewInterpreter.TabIndex = 6
        Me.btnViewInterpreter.UseVisualStyleBackColor = True
        '
        'txtViewInterpreter
        '
        Me.txtViewInterpreter.Location = New System.Drawing.Point(86, 45)
        Me.txtViewInterpreter.Name = "txtViewInterpreter"
        Me.txtViewInterpreter.Size = New System.Drawing.Size(261, 20)
        Me.txtViewInterpreter.TabIndex = 5
        '
        'lblViewInterpreter
        '
        Me.lblViewInterpreter.AutoSize = True
        Me.lblViewInterpreter.Location = New System.Drawing.Point(6, 48)
        Me.lblViewInterpreter.Name = "lblViewInterpreter"
        Me.lblViewInterpreter.Size = New System.Drawing.Size(60, 14)
        Me.lblViewInterpreter.TabIndex = 4
        Me.lblViewInterpreter.Text = "Interpreter:"
        '
        'btnViewPath
        '
        Me.btnViewPath.Image = My.Resources.Resources.lupd_16
        Me.btnViewPath.Location = New System.Drawing.Point(353, 18)
        Me.btnViewPath.Name = "btnViewPath"
        Me.btnViewPath.Size = New System.Drawing.Size(23, 23)
        Me.btnViewPath.TabIndex = 3
        Me.btnViewPath.UseVisualStyleBackColor = True
        '
        'txtViewPath
        '
        Me.txtViewPath.Location = New System.Drawing.Point(86, 19)
        Me.txtViewPath.Name = "txtViewPath"
        Me.txtViewPath.Size = New System.Drawing.Size(261, 20)
        Me.txtViewPath.TabIndex = 1
        '
        'lblViewPath
        '
        Me.lblViewPath.AutoSize = True
        Me.lblViewPath.Location = New System.Drawing.Point(6, 22)
        Me.lblViewPath.Name = "lblViewPath"
        Me.lblViewPath.Size = New System.Drawing.Size(73, 14)
        Me.lblViewPath.TabIndex = 0
        Me.lblViewPath.Text = "GDT-Zielpfad:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBoxIP)
        Me.GroupBox1.Controls.Add(Me.CheckBoxParis)
        Me.GroupBox1.Controls.Add(Me.TextBoxPort)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(297, 292)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(270, 94)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Allgemein"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(94, 149)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(51, 20)
        Me.TextBox1.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 14)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Kommentarfeld:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 14)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "IP:"
        '
        'TextBoxIP
        '
        Me.TextBoxIP.Location = New System.Drawing.Point(62, 43)
        Me.TextBoxIP.Name = "TextBoxIP"
        Me.TextBoxIP.Size = New System.Drawing.Size(119, 20)
        Me.TextBoxIP.TabIndex = 5
        '
        'CheckBoxParis
        '
        Me.CheckBoxParis.AutoSize = True
        Me.CheckBoxParis.Location = New System.Drawing.Point(9, 19)
        Me.CheckBoxParis.Name = "CheckBoxParis"
        Me.CheckBoxParis.Size = New System.Drawing.Size(114, 18)
        Me.CheckBoxParis.TabIndex = 4
        Me.CheckBoxParis.Text = "Use Paris protocol"
        Me.CheckBoxParis.UseVisualStyleBackColor = True
        '
        'TextBoxPort
        '
        Me.TextBoxPort.Location = New System.Drawing.Point(62, 68)
        Me.TextBoxPort.Name = "TextBoxPort"
        Me.TextBoxPort.Size = New System.Drawing.Size(83, 20)
        Me.TextBoxPort.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(6, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 14)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Port"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 441)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpView)
        Me.Controls.Add(Me.grpGDTFile)
        Me.Controls.Add(Me.btnSelectBodyparts)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpGeneral)
        Me.Controls.Add(Me.grpModality)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Einstellungen"
        Me.grpModality.ResumeLayout(False)
        Me.grpModality.PerformLayout()
        Me.grpGeneral.ResumeLayout(False)
        Me.grpGeneral.PerformLayout()
        Me.grpGDTFile.ResumeLayout(False)
        Me.grpGDTFile.PerformLayout()
        Me.grpView.ResumeLayout(False)
        Me.grpView.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpModality As System.Windows.Forms.GroupBox
    Friend WithEvents chkMod6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMod5 As System.Windows.Forms.CheckBox
    Friend WithEvents txtMod6 As System.Windows.Forms.TextBox
    Friend WithEvents txtMod5 As System.Windows.Forms.TextBox
    Friend WithEvents chkMod4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMod3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMod2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMod1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblMod6 As System.Windows.Forms.Label
    Friend WithEvents lblMod5 As System.Windows.Forms.Label
    Friend WithEvents lblMod4 As System.Windows.Forms.Label
    Friend WithEvents txtMod4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMod3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMod2 As System.Windows.Forms.TextBox
    Friend WithEvents lblMod3 As System.Windows.Forms.Label
    Friend WithEvents txtMod1 As System.Windows.Forms.TextBox
    Friend WithEvents lblMod2 As System.Windows.Forms.Label
    Friend WithEvents lblMod1 As System.Windows.Forms.Label
    Friend WithEvents grpGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents txtSuffix As System.Windows.Forms.TextBox
    Friend WithEvents lblSuffix As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents rdbDRFactory As System.Windows.Forms.RadioButton
    Friend WithEvents rdbKonica As System.Windows.Forms.RadioButton
    Friend WithEvents lblPrefix As System.Windows.Forms.Label
    Friend WithEvents txtAccessionNumber As System.Windows.Forms.TextBox
    Friend WithEvents chkAccessionNumber As System.Windows.Forms.CheckBox
    Friend WithEvents chkOneGDT As System.Windows.Forms.CheckBox
    Friend WithEvents btnSelectBodyparts As System.Windows.Forms.Button
    Friend WithEvents fbdGDT As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents grpGDTFile As System.Windows.Forms.GroupBox
    Friend WithEvents txtTargetNet As System.Windows.Forms.TextBox
    Friend WithEvents lblTargetChar As System.Windows.Forms.Label
    Friend WithEvents chkTargetNet As System.Windows.Forms.CheckBox
    Friend WithEvents txtSourceNet As System.Windows.Forms.TextBox
    Friend WithEvents lblSourceChar As System.Windows.Forms.Label
    Friend WithEvents chkSourceNet As System.Windows.Forms.CheckBox
    Friend WithEvents btnSourcePath As System.Windows.Forms.Button
    Friend WithEvents btnTargetPath As System.Windows.Forms.Button
    Friend WithEvents txtTargetPath As System.Windows.Forms.TextBox
    Friend WithEvents lblTargetPath As System.Windows.Forms.Label
    Friend WithEvents txtSourcePath As System.Windows.Forms.TextBox
    Friend WithEvents lblSourcePath As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPasswordTarget As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtUsernameTarget As System.Windows.Forms.TextBox
    Friend WithEvents lblPasswordSource As System.Windows.Forms.Label
    Friend WithEvents lblUsernameSource As System.Windows.Forms.Label
    Friend WithEvents txtPasswordSource As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtUsernameSource As System.Windows.Forms.TextBox
    Friend WithEvents grpView As System.Windows.Forms.GroupBox
    Friend WithEvents btnViewInterpreter As System.Windows.Forms.Button
    Friend WithEvents txtViewInterpreter As System.Windows.Forms.TextBox
    Friend WithEvents lblViewInterpreter As System.Windows.Forms.Label
    Friend WithEvents btnViewPath As System.Windows.Forms.Button
    Friend WithEvents txtViewPath As System.Windows.Forms.TextBox
    Friend WithEvents lblViewPath As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtCommentField As System.Windows.Forms.TextBox
    Friend WithEvents lblCommentField As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxIP As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxParis As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxPort As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
