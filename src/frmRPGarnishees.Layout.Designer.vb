Option Strict Off
Option Explicit On

' The layout of the garnishees screen: the name list on the left, the garnishee's fields in the middle, its
' letters on the right, and Panel1 with the database list over the middle when more than one database is open.

Partial Class frmRPGarnishees
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPGarnishees))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstDB = New System.Windows.Forms.ListBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lstOtherNames = New System.Windows.Forms.ListBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtListName = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPhone1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPhone2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCell = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtWebSite = New System.Windows.Forms.TextBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIdNumber = New System.Windows.Forms.TextBox()
        Me.chkUpLow = New System.Windows.Forms.CheckBox()
        Me.chkGroup1 = New System.Windows.Forms.CheckBox()
        Me.chkGroup2 = New System.Windows.Forms.CheckBox()
        Me.chkGroup3 = New System.Windows.Forms.CheckBox()
        Me.chkGroup4 = New System.Windows.Forms.CheckBox()
        Me.chkGroup5 = New System.Windows.Forms.CheckBox()
        Me.chkGroup6 = New System.Windows.Forms.CheckBox()
        Me.txtNotes = New System.Windows.Forms.RichTextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.lstLetters = New System.Windows.Forms.ListBox()
        Me.Label565 = New System.Windows.Forms.Label()
        Me.lblLetterName = New System.Windows.Forms.Label()
        Me.Label562 = New System.Windows.Forms.Label()
        Me.lblPathName = New System.Windows.Forms.Label()
        Me.cmdOpenLetter3 = New System.Windows.Forms.Button()
        Me.TimerDelay = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSync = New System.Windows.Forms.Timer(Me.components)
        Me.TimerUser = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Location = New System.Drawing.Point(300, 150)
        Me.Panel1.Size = New System.Drawing.Size(420, 260)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Visible = False
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Double-click the database you want to work in:"
        Me.Label4.Location = New System.Drawing.Point(10, 10)
        Me.Label4.Size = New System.Drawing.Size(400, 20)
        '
        'lstDB
        '
        Me.lstDB.Name = "lstDB"
        Me.lstDB.Location = New System.Drawing.Point(10, 35)
        Me.lstDB.Size = New System.Drawing.Size(395, 210)
        Me.lstDB.TabIndex = 0
        '
        'lblHeader
        '
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Text = "Garnishees"
        Me.lblHeader.Location = New System.Drawing.Point(10, 10)
        Me.lblHeader.Size = New System.Drawing.Size(400, 30)
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        '
        'lstOtherNames
        '
        Me.lstOtherNames.Name = "lstOtherNames"
        Me.lstOtherNames.Location = New System.Drawing.Point(10, 50)
        Me.lstOtherNames.Size = New System.Drawing.Size(260, 500)
        Me.lstOtherNames.TabIndex = 1
        Me.lstOtherNames.HorizontalScrollbar = False
        '
        'cmdNew
        '
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Text = "New"
        Me.cmdNew.Location = New System.Drawing.Point(10, 560)
        Me.cmdNew.Size = New System.Drawing.Size(80, 30)
        Me.cmdNew.TabIndex = 2
        '
        'cmdDelete
        '
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.Location = New System.Drawing.Point(95, 560)
        Me.cmdDelete.Size = New System.Drawing.Size(80, 30)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Enabled = False
        '
        'cmdClose
        '
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Text = "Close"
        Me.cmdClose.Location = New System.Drawing.Point(180, 560)
        Me.cmdClose.Size = New System.Drawing.Size(80, 30)
        Me.cmdClose.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "What this Garnishee is known by in list"
        Me.Label3.Location = New System.Drawing.Point(290, 53)
        Me.Label3.Size = New System.Drawing.Size(240, 20)
        '
        'txtListName
        '
        Me.txtListName.Name = "txtListName"
        Me.txtListName.Location = New System.Drawing.Point(535, 50)
        Me.txtListName.Size = New System.Drawing.Size(300, 22)
        Me.txtListName.TabIndex = 5
        Me.txtListName.MaxLength = 80
        Me.txtListName.Enabled = False
        '
        'lblLastName
        '
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Text = "Full Name"
        Me.lblLastName.Location = New System.Drawing.Point(290, 83)
        Me.lblLastName.Size = New System.Drawing.Size(240, 20)
        '
        'txtFullName
        '
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Location = New System.Drawing.Point(535, 80)
        Me.txtFullName.Size = New System.Drawing.Size(300, 22)
        Me.txtFullName.TabIndex = 6
        Me.txtFullName.MaxLength = 80
        Me.txtFullName.Enabled = False
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Contact"
        Me.Label7.Location = New System.Drawing.Point(290, 113)
        Me.Label7.Size = New System.Drawing.Size(240, 20)
        '
        'txtContact
        '
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Location = New System.Drawing.Point(535, 110)
        Me.txtContact.Size = New System.Drawing.Size(300, 22)
        Me.txtContact.TabIndex = 7
        Me.txtContact.MaxLength = 80
        Me.txtContact.Enabled = False
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Address"
        Me.Label5.Location = New System.Drawing.Point(290, 143)
        Me.Label5.Size = New System.Drawing.Size(240, 20)
        '
        'txtAddress1
        '
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Location = New System.Drawing.Point(535, 140)
        Me.txtAddress1.Size = New System.Drawing.Size(300, 22)
        Me.txtAddress1.TabIndex = 8
        Me.txtAddress1.MaxLength = 80
        Me.txtAddress1.Enabled = False
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "City, State Zip"
        Me.Label6.Location = New System.Drawing.Point(290, 173)
        Me.Label6.Size = New System.Drawing.Size(240, 20)
        '
        'txtAddress2
        '
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Location = New System.Drawing.Point(535, 170)
        Me.txtAddress2.Size = New System.Drawing.Size(300, 22)
        Me.txtAddress2.TabIndex = 9
        Me.txtAddress2.MaxLength = 80
        Me.txtAddress2.Enabled = False
        '
        'Label12
        '
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Phone 1"
        Me.Label12.Location = New System.Drawing.Point(290, 203)
        Me.Label12.Size = New System.Drawing.Size(240, 20)
        '
        'txtPhone1
        '
        Me.txtPhone1.Name = "txtPhone1"
        Me.txtPhone1.Location = New System.Drawing.Point(535, 200)
        Me.txtPhone1.Size = New System.Drawing.Size(300, 22)
        Me.txtPhone1.TabIndex = 10
        Me.txtPhone1.MaxLength = 25
        Me.txtPhone1.Enabled = False
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Phone 2"
        Me.Label11.Location = New System.Drawing.Point(290, 233)
        Me.Label11.Size = New System.Drawing.Size(240, 20)
        '
        'txtPhone2
        '
        Me.txtPhone2.Name = "txtPhone2"
        Me.txtPhone2.Location = New System.Drawing.Point(535, 230)
        Me.txtPhone2.Size = New System.Drawing.Size(300, 22)
        Me.txtPhone2.TabIndex = 11
        Me.txtPhone2.MaxLength = 25
        Me.txtPhone2.Enabled = False
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Cell"
        Me.Label10.Location = New System.Drawing.Point(290, 263)
        Me.Label10.Size = New System.Drawing.Size(240, 20)
        '
        'txtCell
        '
        Me.txtCell.Name = "txtCell"
        Me.txtCell.Location = New System.Drawing.Point(535, 260)
        Me.txtCell.Size = New System.Drawing.Size(300, 22)
        Me.txtCell.TabIndex = 12
        Me.txtCell.MaxLength = 25
        Me.txtCell.Enabled = False
        '
        'Label34
        '
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Fax"
        Me.Label34.Location = New System.Drawing.Point(290, 293)
        Me.Label34.Size = New System.Drawing.Size(240, 20)
        '
        'txtFax
        '
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Location = New System.Drawing.Point(535, 290)
        Me.txtFax.Size = New System.Drawing.Size(300, 22)
        Me.txtFax.TabIndex = 13
        Me.txtFax.MaxLength = 25
        Me.txtFax.Enabled = False
        '
        'Label13
        '
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Web Site"
        Me.Label13.Location = New System.Drawing.Point(290, 323)
        Me.Label13.Size = New System.Drawing.Size(240, 20)
        '
        'txtWebSite
        '
        Me.txtWebSite.Name = "txtWebSite"
        Me.txtWebSite.Location = New System.Drawing.Point(535, 320)
        Me.txtWebSite.Size = New System.Drawing.Size(300, 22)
        Me.txtWebSite.TabIndex = 14
        Me.txtWebSite.MaxLength = 75
        Me.txtWebSite.Enabled = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Text = "Go to Web Site"
        Me.LinkLabel3.Location = New System.Drawing.Point(840, 323)
        Me.LinkLabel3.Size = New System.Drawing.Size(110, 20)
        Me.LinkLabel3.TabIndex = 15
        Me.LinkLabel3.Enabled = False
        '
        'Label14
        '
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Email"
        Me.Label14.Location = New System.Drawing.Point(290, 353)
        Me.Label14.Size = New System.Drawing.Size(240, 20)
        '
        'txtEmail
        '
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Location = New System.Drawing.Point(535, 350)
        Me.txtEmail.Size = New System.Drawing.Size(300, 22)
        Me.txtEmail.TabIndex = 16
        Me.txtEmail.MaxLength = 75
        Me.txtEmail.Enabled = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Text = "Send Email"
        Me.LinkLabel1.Location = New System.Drawing.Point(840, 353)
        Me.LinkLabel1.Size = New System.Drawing.Size(110, 20)
        Me.LinkLabel1.TabIndex = 17
        Me.LinkLabel1.Enabled = False
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "ID Number"
        Me.Label1.Location = New System.Drawing.Point(290, 383)
        Me.Label1.Size = New System.Drawing.Size(240, 20)
        '
        'txtIdNumber
        '
        Me.txtIdNumber.Name = "txtIdNumber"
        Me.txtIdNumber.Location = New System.Drawing.Point(535, 380)
        Me.txtIdNumber.Size = New System.Drawing.Size(300, 22)
        Me.txtIdNumber.TabIndex = 18
        Me.txtIdNumber.MaxLength = 25
        Me.txtIdNumber.Enabled = False
        Me.txtIdNumber.ReadOnly = True
        '
        'chkUpLow
        '
        Me.chkUpLow.Name = "chkUpLow"
        Me.chkUpLow.Text = "Upper/Lower Case"
        Me.chkUpLow.Location = New System.Drawing.Point(290, 410)
        Me.chkUpLow.Size = New System.Drawing.Size(200, 22)
        Me.chkUpLow.TabIndex = 19
        Me.chkUpLow.Enabled = False
        '
        'chkGroup1
        '
        Me.chkGroup1.Name = "chkGroup1"
        Me.chkGroup1.Text = "Group 1"
        Me.chkGroup1.Location = New System.Drawing.Point(290, 438)
        Me.chkGroup1.Size = New System.Drawing.Size(90, 22)
        Me.chkGroup1.TabIndex = 20
        Me.chkGroup1.Enabled = False
        '
        'chkGroup2
        '
        Me.chkGroup2.Name = "chkGroup2"
        Me.chkGroup2.Text = "Group 2"
        Me.chkGroup2.Location = New System.Drawing.Point(382, 438)
        Me.chkGroup2.Size = New System.Drawing.Size(90, 22)
        Me.chkGroup2.TabIndex = 21
        Me.chkGroup2.Enabled = False
        '
        'chkGroup3
        '
        Me.chkGroup3.Name = "chkGroup3"
        Me.chkGroup3.Text = "Group 3"
        Me.chkGroup3.Location = New System.Drawing.Point(474, 438)
        Me.chkGroup3.Size = New System.Drawing.Size(90, 22)
        Me.chkGroup3.TabIndex = 22
        Me.chkGroup3.Enabled = False
        '
        'chkGroup4
        '
        Me.chkGroup4.Name = "chkGroup4"
        Me.chkGroup4.Text = "Group 4"
        Me.chkGroup4.Location = New System.Drawing.Point(566, 438)
        Me.chkGroup4.Size = New System.Drawing.Size(90, 22)
        Me.chkGroup4.TabIndex = 23
        Me.chkGroup4.Enabled = False
        '
        'chkGroup5
        '
        Me.chkGroup5.Name = "chkGroup5"
        Me.chkGroup5.Text = "Group 5"
        Me.chkGroup5.Location = New System.Drawing.Point(658, 438)
        Me.chkGroup5.Size = New System.Drawing.Size(90, 22)
        Me.chkGroup5.TabIndex = 24
        Me.chkGroup5.Enabled = False
        '
        'chkGroup6
        '
        Me.chkGroup6.Name = "chkGroup6"
        Me.chkGroup6.Text = "Group 6"
        Me.chkGroup6.Location = New System.Drawing.Point(750, 438)
        Me.chkGroup6.Size = New System.Drawing.Size(90, 22)
        Me.chkGroup6.TabIndex = 25
        Me.chkGroup6.Enabled = False
        '
        'txtNotes
        '
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Location = New System.Drawing.Point(290, 468)
        Me.txtNotes.Size = New System.Drawing.Size(545, 90)
        Me.txtNotes.TabIndex = 26
        Me.txtNotes.Enabled = False
        '
        'cmdSave
        '
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Text = "Save"
        Me.cmdSave.Location = New System.Drawing.Point(755, 568)
        Me.cmdSave.Size = New System.Drawing.Size(80, 30)
        Me.cmdSave.TabIndex = 27
        Me.cmdSave.Enabled = False
        '
        'lstLetters
        '
        Me.lstLetters.Name = "lstLetters"
        Me.lstLetters.Location = New System.Drawing.Point(960, 50)
        Me.lstLetters.Size = New System.Drawing.Size(230, 290)
        Me.lstLetters.TabIndex = 28
        '
        'Label565
        '
        Me.Label565.Name = "Label565"
        Me.Label565.Text = "Letter Name:"
        Me.Label565.Location = New System.Drawing.Point(960, 350)
        Me.Label565.Size = New System.Drawing.Size(230, 20)
        '
        'lblLetterName
        '
        Me.lblLetterName.Name = "lblLetterName"
        Me.lblLetterName.Text = ""
        Me.lblLetterName.Location = New System.Drawing.Point(960, 370)
        Me.lblLetterName.Size = New System.Drawing.Size(230, 20)
        '
        'Label562
        '
        Me.Label562.Name = "Label562"
        Me.Label562.Text = "Letter Path:"
        Me.Label562.Location = New System.Drawing.Point(960, 395)
        Me.Label562.Size = New System.Drawing.Size(230, 20)
        '
        'lblPathName
        '
        Me.lblPathName.Name = "lblPathName"
        Me.lblPathName.Text = ""
        Me.lblPathName.Location = New System.Drawing.Point(960, 415)
        Me.lblPathName.Size = New System.Drawing.Size(230, 40)
        '
        'cmdOpenLetter3
        '
        Me.cmdOpenLetter3.Name = "cmdOpenLetter3"
        Me.cmdOpenLetter3.Text = "Open Letter"
        Me.cmdOpenLetter3.Location = New System.Drawing.Point(960, 460)
        Me.cmdOpenLetter3.Size = New System.Drawing.Size(110, 30)
        Me.cmdOpenLetter3.TabIndex = 29
        Me.cmdOpenLetter3.Enabled = False
        '
        'TimerDelay
        '
        Me.TimerDelay.Interval = 10000
        '
        'TimerSync
        '
        Me.TimerSync.Interval = 20000
        '
        'TimerUser
        '
        Me.TimerUser.Interval = 6000
        '
        'frmRPGarnishees
        '
        Me.Name = "frmRPGarnishees"
        Me.Text = "Garnishees"
        Me.ClientSize = New System.Drawing.Size(1200, 650)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.Panel1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lstDB)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.lstOtherNames)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtListName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.txtFullName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtPhone1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPhone2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCell)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtWebSite)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtIdNumber)
        Me.Controls.Add(Me.chkUpLow)
        Me.Controls.Add(Me.chkGroup1)
        Me.Controls.Add(Me.chkGroup2)
        Me.Controls.Add(Me.chkGroup3)
        Me.Controls.Add(Me.chkGroup4)
        Me.Controls.Add(Me.chkGroup5)
        Me.Controls.Add(Me.chkGroup6)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lstLetters)
        Me.Controls.Add(Me.Label565)
        Me.Controls.Add(Me.lblLetterName)
        Me.Controls.Add(Me.Label562)
        Me.Controls.Add(Me.lblPathName)
        Me.Controls.Add(Me.cmdOpenLetter3)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
