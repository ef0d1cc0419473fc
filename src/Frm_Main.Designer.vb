<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lvDevices = New System.Windows.Forms.ListView()
        Me.colDevice = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnNewDevice = New System.Windows.Forms.Button()
        Me.btnDeleteDevice = New System.Windows.Forms.Button()
        Me.lblFriendlyName = New System.Windows.Forms.Label()
        Me.txtFriendlyName = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblManufacturer = New System.Windows.Forms.Label()
        Me.txtManufacturer = New System.Windows.Forms.TextBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me.lvCapabilities = New System.Windows.Forms.ListView()
        Me.cmbFunction = New System.Windows.Forms.ComboBox()
        Me.btnAddCapability = New System.Windows.Forms.Button()
        Me.btnRemoveCapability = New System.Windows.Forms.Button()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnJson = New System.Windows.Forms.Button()
        Me.lvInputs = New System.Windows.Forms.ListView()
        Me.grpMode = New System.Windows.Forms.GroupBox()
        Me.lblInstance = New System.Windows.Forms.Label()
        Me.txtInstance = New System.Windows.Forms.TextBox()
        Me.btnModeNames = New System.Windows.Forms.Button()
        Me.lvModes = New System.Windows.Forms.ListView()
        Me.btnNewMode = New System.Windows.Forms.Button()
        Me.btnDeleteMode = New System.Windows.Forms.Button()
        Me.btnModeValueNames = New System.Windows.Forms.Button()
        Me.txtJson = New System.Windows.Forms.TextBox()
        Me.btnStartServer = New System.Windows.Forms.Button()
        Me.btnStopServer = New System.Windows.Forms.Button()
        Me.btnFirewall = New System.Windows.Forms.Button()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.components = New System.ComponentModel.Container()
        Me.tmrLog = New System.Windows.Forms.Timer(Me.components)
        Me.grpMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvDevices
        '
        Me.lvDevices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDevice})
        Me.lvDevices.Location = New System.Drawing.Point(12, 12)
        Me.lvDevices.Size = New System.Drawing.Size(200, 400)
        Me.lvDevices.View = System.Windows.Forms.View.Details
        Me.lvDevices.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvDevices.MultiSelect = False
        Me.lvDevices.HideSelection = False
        Me.lvDevices.Name = "lvDevices"
        Me.lvDevices.TabIndex = 0
        Me.lvDevices.UseCompatibleStateImageBehavior = False
        '
        'colDevice
        '
        Me.colDevice.Width = 195
        '
        'btnNewDevice
        '
        Me.btnNewDevice.Location = New System.Drawing.Point(12, 418)
        Me.btnNewDevice.Size = New System.Drawing.Size(75, 23)
        Me.btnNewDevice.Text = "Neu"
        Me.btnNewDevice.Name = "btnNewDevice"
        Me.btnNewDevice.TabIndex = 1
        Me.btnNewDevice.UseVisualStyleBackColor = True
        '
        'btnDeleteDevice
        '
        Me.btnDeleteDevice.Location = New System.Drawing.Point(137, 418)
        Me.btnDeleteDevice.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteDevice.Text = "Löschen"
        Me.btnDeleteDevice.Name = "btnDeleteDevice"
        Me.btnDeleteDevice.TabIndex = 2
        Me.btnDeleteDevice.UseVisualStyleBackColor = True
        '
        'lblFriendlyName
        '
        Me.lblFriendlyName.Location = New System.Drawing.Point(230, 15)
        Me.lblFriendlyName.AutoSize = True
        Me.lblFriendlyName.Text = "Name:"
        Me.lblFriendlyName.Name = "lblFriendlyName"
        '
        'txtFriendlyName
        '
        Me.txtFriendlyName.Location = New System.Drawing.Point(320, 12)
        Me.txtFriendlyName.Size = New System.Drawing.Size(250, 20)
        Me.txtFriendlyName.Name = "txtFriendlyName"
        Me.txtFriendlyName.TabIndex = 3
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(230, 41)
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Text = "Beschreibung:"
        Me.lblDescription.Name = "lblDescription"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(320, 38)
        Me.txtDescription.Size = New System.Drawing.Size(250, 20)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.TabIndex = 4
        '
        'lblManufacturer
        '
        Me.lblManufacturer.Location = New System.Drawing.Point(230, 67)
        Me.lblManufacturer.AutoSize = True
        Me.lblManufacturer.Text = "Hersteller:"
        Me.lblManufacturer.Name = "lblManufacturer"
        '
        'txtManufacturer
        '
        Me.txtManufacturer.Location = New System.Drawing.Point(320, 64)
        Me.txtManufacturer.Size = New System.Drawing.Size(250, 20)
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.TabIndex = 5
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(230, 93)
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Text = "Kategorie:"
        Me.lblCategory.Name = "lblCategory"
        '
        'cmbCategory
        '
        Me.cmbCategory.Location = New System.Drawing.Point(320, 90)
        Me.cmbCategory.Size = New System.Drawing.Size(250, 21)
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.TabIndex = 6
        '
        'chkEnabled
        '
        Me.chkEnabled.Location = New System.Drawing.Point(320, 116)
        Me.chkEnabled.AutoSize = True
        Me.chkEnabled.Text = "Aktiv"
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.TabIndex = 7
        '
        'lvCapabilities
        '
        Me.lvCapabilities.Location = New System.Drawing.Point(230, 142)
        Me.lvCapabilities.Size = New System.Drawing.Size(340, 120)
        Me.lvCapabilities.View = System.Windows.Forms.View.List
        Me.lvCapabilities.MultiSelect = False
        Me.lvCapabilities.HideSelection = False
        Me.lvCapabilities.Name = "lvCapabilities"
        Me.lvCapabilities.TabIndex = 8
        Me.lvCapabilities.UseCompatibleStateImageBehavior = False
        '
        'cmbFunction
        '
        Me.cmbFunction.Location = New System.Drawing.Point(230, 269)
        Me.cmbFunction.Size = New System.Drawing.Size(178, 21)
        Me.cmbFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunction.Name = "cmbFunction"
        Me.cmbFunction.TabIndex = 9
        '
        'btnAddCapability
        '
        Me.btnAddCapability.Location = New System.Drawing.Point(414, 268)
        Me.btnAddCapability.Size = New System.Drawing.Size(75, 23)
        Me.btnAddCapability.Text = "Hinzufügen"
        Me.btnAddCapability.Name = "btnAddCapability"
        Me.btnAddCapability.TabIndex = 10
        Me.btnAddCapability.UseVisualStyleBackColor = True
        '
        'btnRemoveCapability
        '
        Me.btnRemoveCapability.Location = New System.Drawing.Point(495, 268)
        Me.btnRemoveCapability.Size = New System.Drawing.Size(75, 23)
        Me.btnRemoveCapability.Text = "Entfernen"
        Me.btnRemoveCapability.Name = "btnRemoveCapability"
        Me.btnRemoveCapability.TabIndex = 11
        Me.btnRemoveCapability.UseVisualStyleBackColor = True
        '
        'txtHelp
        '
        Me.txtHelp.Location = New System.Drawing.Point(230, 297)
        Me.txtHelp.Size = New System.Drawing.Size(340, 115)
        Me.txtHelp.Multiline = True
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.TabIndex = 12
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(230, 418)
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.Text = "Speichern"
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 13
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnJson
        '
        Me.btnJson.Location = New System.Drawing.Point(311, 418)
        Me.btnJson.Size = New System.Drawing.Size(75, 23)
        Me.btnJson.Text = "JSON"
        Me.btnJson.Name = "btnJson"
        Me.btnJson.TabIndex = 14
        Me.btnJson.UseVisualStyleBackColor = True
        '
        'lvInputs
        '
        Me.lvInputs.Location = New System.Drawing.Point(590, 12)
        Me.lvInputs.Size = New System.Drawing.Size(280, 400)
        Me.lvInputs.View = System.Windows.Forms.View.List
        Me.lvInputs.CheckBoxes = True
        Me.lvInputs.Visible = False
        Me.lvInputs.Name = "lvInputs"
        Me.lvInputs.TabIndex = 15
        Me.lvInputs.UseCompatibleStateImageBehavior = False
        '
        'grpMode
        '
        Me.grpMode.Controls.Add(Me.lblInstance)
        Me.grpMode.Controls.Add(Me.txtInstance)
        Me.grpMode.Controls.Add(Me.btnModeNames)
        Me.grpMode.Controls.Add(Me.lvModes)
        Me.grpMode.Controls.Add(Me.btnNewMode)
        Me.grpMode.Controls.Add(Me.btnDeleteMode)
        Me.grpMode.Controls.Add(Me.btnModeValueNames)
        Me.grpMode.Location = New System.Drawing.Point(590, 12)
        Me.grpMode.Size = New System.Drawing.Size(280, 400)
        Me.grpMode.Text = "Mode Regler"
        Me.grpMode.Visible = False
        Me.grpMode.Name = "grpMode"
        '
        'lblInstance
        '
        Me.lblInstance.Location = New System.Drawing.Point(10, 25)
        Me.lblInstance.AutoSize = True
        Me.lblInstance.Text = "Instanz:"
        Me.lblInstance.Name = "lblInstance"
        '
        'txtInstance
        '
        Me.txtInstance.Location = New System.Drawing.Point(70, 22)
        Me.txtInstance.Size = New System.Drawing.Size(200, 20)
        Me.txtInstance.Name = "txtInstance"
        Me.txtInstance.TabIndex = 16
        '
        'btnModeNames
        '
        Me.btnModeNames.Location = New System.Drawing.Point(170, 48)
        Me.btnModeNames.Size = New System.Drawing.Size(100, 23)
        Me.btnModeNames.Text = "Friendly Names"
        Me.btnModeNames.Name = "btnModeNames"
        Me.btnModeNames.TabIndex = 17
        Me.btnModeNames.UseVisualStyleBackColor = True
        '
        'lvModes
        '
        Me.lvModes.Location = New System.Drawing.Point(10, 80)
        Me.lvModes.Size = New System.Drawing.Size(260, 280)
        Me.lvModes.View = System.Windows.Forms.View.List
        Me.lvModes.MultiSelect = False
        Me.lvModes.HideSelection = False
        Me.lvModes.Name = "lvModes"
        Me.lvModes.TabIndex = 18
        Me.lvModes.UseCompatibleStateImageBehavior = False
        '
        'btnNewMode
        '
        Me.btnNewMode.Location = New System.Drawing.Point(10, 366)
        Me.btnNewMode.Size = New System.Drawing.Size(75, 23)
        Me.btnNewMode.Text = "Neu"
        Me.btnNewMode.Name = "btnNewMode"
        Me.btnNewMode.TabIndex = 19
        Me.btnNewMode.UseVisualStyleBackColor = True
        '
        'btnDeleteMode
        '
        Me.btnDeleteMode.Location = New System.Drawing.Point(89, 366)
        Me.btnDeleteMode.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteMode.Text = "Löschen"
        Me.btnDeleteMode.Name = "btnDeleteMode"
        Me.btnDeleteMode.TabIndex = 20
        Me.btnDeleteMode.UseVisualStyleBackColor = True
        '
        'btnModeValueNames
        '
        Me.btnModeValueNames.Location = New System.Drawing.Point(170, 366)
        Me.btnModeValueNames.Size = New System.Drawing.Size(100, 23)
        Me.btnModeValueNames.Text = "Friendly Names"
        Me.btnModeValueNames.Name = "btnModeValueNames"
        Me.btnModeValueNames.TabIndex = 21
        Me.btnModeValueNames.UseVisualStyleBackColor = True
        '
        'txtJson
        '
        Me.txtJson.Location = New System.Drawing.Point(12, 450)
        Me.txtJson.Size = New System.Drawing.Size(420, 200)
        Me.txtJson.Multiline = True
        Me.txtJson.ReadOnly = True
        Me.txtJson.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtJson.Name = "txtJson"
        Me.txtJson.TabIndex = 22
        '
        'btnStartServer
        '
        Me.btnStartServer.Location = New System.Drawing.Point(590, 418)
        Me.btnStartServer.Size = New System.Drawing.Size(90, 23)
        Me.btnStartServer.Text = "Server starten"
        Me.btnStartServer.Name = "btnStartServer"
        Me.btnStartServer.TabIndex = 29
        Me.btnStartServer.UseVisualStyleBackColor = True
        '
        'btnStopServer
        '
        Me.btnStopServer.Enabled = False
        Me.btnStopServer.Location = New System.Drawing.Point(686, 418)
        Me.btnStopServer.Size = New System.Drawing.Size(90, 23)
        Me.btnStopServer.Text = "Server stoppen"
        Me.btnStopServer.Name = "btnStopServer"
        Me.btnStopServer.TabIndex = 30
        Me.btnStopServer.UseVisualStyleBackColor = True
        '
        'btnFirewall
        '
        Me.btnFirewall.Location = New System.Drawing.Point(782, 418)
        Me.btnFirewall.Size = New System.Drawing.Size(88, 23)
        Me.btnFirewall.Text = "Firewall öffnen"
        Me.btnFirewall.Name = "btnFirewall"
        Me.btnFirewall.TabIndex = 31
        Me.btnFirewall.UseVisualStyleBackColor = True
        '
        'txtLog
        '
        Me.txtLog.Location = New System.Drawing.Point(450, 450)
        Me.txtLog.Size = New System.Drawing.Size(420, 200)
        Me.txtLog.Multiline = True
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.Name = "txtLog"
        Me.txtLog.TabIndex = 32
        '
        'tmrLog
        '
        Me.tmrLog.Enabled = True
        Me.tmrLog.Interval = 500
        '
        'Frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 662)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.btnFirewall)
        Me.Controls.Add(Me.btnStopServer)
        Me.Controls.Add(Me.btnStartServer)
        Me.Controls.Add(Me.txtJson)
        Me.Controls.Add(Me.grpMode)
        Me.Controls.Add(Me.lvInputs)
        Me.Controls.Add(Me.btnJson)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.btnRemoveCapability)
        Me.Controls.Add(Me.btnAddCapability)
        Me.Controls.Add(Me.cmbFunction)
        Me.Controls.Add(Me.lvCapabilities)
        Me.Controls.Add(Me.chkEnabled)
        Me.Controls.Add(Me.cmbCategory)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.txtManufacturer)
        Me.Controls.Add(Me.lblManufacturer)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtFriendlyName)
        Me.Controls.Add(Me.lblFriendlyName)
        Me.Controls.Add(Me.btnDeleteDevice)
        Me.Controls.Add(Me.btnNewDevice)
        Me.Controls.Add(Me.lvDevices)
        Me.Name = "Frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alexa Device Generator"
        Me.grpMode.ResumeLayout(False)
        Me.grpMode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lvDevices As ListView
    Friend WithEvents colDevice As ColumnHeader
    Friend WithEvents btnNewDevice As Button
    Friend WithEvents btnDeleteDevice As Button
    Friend WithEvents lblFriendlyName As Label
    Friend WithEvents txtFriendlyName As TextBox
    Friend WithEvents lblDescription As Label
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents lblManufacturer As Label
    Friend WithEvents txtManufacturer As TextBox
    Friend WithEvents lblCategory As Label
    Friend WithEvents cmbCategory As ComboBox
    Friend WithEvents chkEnabled As CheckBox
    Friend WithEvents lvCapabilities As ListView
    Friend WithEvents cmbFunction As ComboBox
    Friend WithEvents btnAddCapability As Button
    Friend WithEvents btnRemoveCapability As Button
    Friend WithEvents txtHelp As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnJson As Button
    Friend WithEvents lvInputs As ListView
    Friend WithEvents grpMode As GroupBox
    Friend WithEvents lblInstance As Label
    Friend WithEvents txtInstance As TextBox
    Friend WithEvents btnModeNames As Button
    Friend WithEvents lvModes As ListView
    Friend WithEvents btnNewMode As Button
    Friend WithEvents btnDeleteMode As Button
    Friend WithEvents btnModeValueNames As Button
    Friend WithEvents txtJson As TextBox
    Friend WithEvents btnStartServer As Button
    Friend WithEvents btnStopServer As Button
    Friend WithEvents btnFirewall As Button
    Friend WithEvents txtLog As TextBox
    Friend WithEvents tmrLog As Timer
End Class
