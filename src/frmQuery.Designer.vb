<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmQuery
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
        Me.lblMVIID = New System.Windows.Forms.Label()
        Me.InputMVIID = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.InputPassword = New System.Windows.Forms.TextBox()
        Me.lblSpecialGroup = New System.Windows.Forms.Label()
        Me.txtcSpecialGroup = New System.Windows.Forms.TextBox()
        Me.tabCriteria = New System.Windows.Forms.TabControl()
        Me.tabGeneral = New System.Windows.Forms.TabPage()
        Me.tabVendor = New System.Windows.Forms.TabPage()
        Me.tabModel = New System.Windows.Forms.TabPage()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.cboRegion = New System.Windows.Forms.ComboBox()
        Me.lblADCRange = New System.Windows.Forms.Label()
        Me.cboADCRange = New System.Windows.Forms.ComboBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.lblAreaType = New System.Windows.Forms.Label()
        Me.cboAreaType = New System.Windows.Forms.ComboBox()
        Me.lblFiscalInterm = New System.Windows.Forms.Label()
        Me.cboFiscalInterm = New System.Windows.Forms.ComboBox()
        Me.lblInpatient = New System.Windows.Forms.Label()
        Me.cboInpatient = New System.Windows.Forms.ComboBox()
        Me.lblServiceLine = New System.Windows.Forms.Label()
        Me.cboServiceLine = New System.Windows.Forms.ComboBox()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.lblProfitStatus = New System.Windows.Forms.Label()
        Me.cboProfitStatus = New System.Windows.Forms.ComboBox()
        Me.lblCertOfNeed = New System.Windows.Forms.Label()
        Me.cboCertOfNeed = New System.Windows.Forms.ComboBox()
        Me.lblAccred = New System.Windows.Forms.Label()
        Me.cboAccred = New System.Windows.Forms.ComboBox()
        Me.lblPharmacy = New System.Windows.Forms.Label()
        Me.cboPharmacy = New System.Windows.Forms.ComboBox()
        Me.lblSupplies = New System.Windows.Forms.Label()
        Me.cboSupplies = New System.Windows.Forms.ComboBox()
        Me.lblDME = New System.Windows.Forms.Label()
        Me.cboDME = New System.Windows.Forms.ComboBox()
        Me.lblPatient = New System.Windows.Forms.Label()
        Me.cboPatient = New System.Windows.Forms.ComboBox()
        Me.lblAccounting = New System.Windows.Forms.Label()
        Me.cboAccounting = New System.Windows.Forms.ComboBox()
        Me.lblDonor = New System.Windows.Forms.Label()
        Me.cboDonor = New System.Windows.Forms.ComboBox()
        Me.lblMobilePhone = New System.Windows.Forms.Label()
        Me.cboMobilePhone = New System.Windows.Forms.ComboBox()
        Me.lblLandlinePhone = New System.Windows.Forms.Label()
        Me.cboLandlinePhone = New System.Windows.Forms.ComboBox()
        Me.lblHealthInsurance = New System.Windows.Forms.Label()
        Me.cboHealthInsurance = New System.Windows.Forms.ComboBox()
        Me.lblRetirementInsurance = New System.Windows.Forms.Label()
        Me.cboRetirementInsurance = New System.Windows.Forms.ComboBox()
        Me.lblBusinessInsurance = New System.Windows.Forms.Label()
        Me.cboBusinessInsurance = New System.Windows.Forms.ComboBox()
        Me.lblBusinessConsultant = New System.Windows.Forms.Label()
        Me.cboBusinessConsultant = New System.Windows.Forms.ComboBox()
        Me.lblClinicalDocument = New System.Windows.Forms.Label()
        Me.cboClinicalDocument = New System.Windows.Forms.ComboBox()
        Me.lblHiringSystem = New System.Windows.Forms.Label()
        Me.cboHiringSystem = New System.Windows.Forms.ComboBox()
        Me.lblBillingConsulting = New System.Windows.Forms.Label()
        Me.cboBillingConsulting = New System.Windows.Forms.ComboBox()
        Me.lblPayroll = New System.Windows.Forms.Label()
        Me.cboPayroll = New System.Windows.Forms.ComboBox()
        Me.lblOpenAccess = New System.Windows.Forms.Label()
        Me.cboOpenAccess = New System.Windows.Forms.ComboBox()
        Me.lblOnCall = New System.Windows.Forms.Label()
        Me.cboOnCall = New System.Windows.Forms.ComboBox()
        Me.lblPhysician = New System.Windows.Forms.Label()
        Me.cboPhysician = New System.Windows.Forms.ComboBox()
        Me.lblCancer = New System.Windows.Forms.Label()
        Me.cboCancer = New System.Windows.Forms.ComboBox()
        Me.lblFacility = New System.Windows.Forms.Label()
        Me.cboFacility = New System.Windows.Forms.ComboBox()
        Me.lblContinuous = New System.Windows.Forms.Label()
        Me.cboContinuous = New System.Windows.Forms.ComboBox()
        Me.lblIncentive = New System.Windows.Forms.Label()
        Me.cboIncentive = New System.Windows.Forms.ComboBox()
        Me.lblRemoteDevices = New System.Windows.Forms.Label()
        Me.cboRemoteDevices = New System.Windows.Forms.ComboBox()
        Me.lblWebBased = New System.Windows.Forms.Label()
        Me.cboWebBased = New System.Windows.Forms.ComboBox()
        Me.lblMileagePractice = New System.Windows.Forms.Label()
        Me.cboMileagePractice = New System.Windows.Forms.ComboBox()
        Me.lblTelehealth = New System.Windows.Forms.Label()
        Me.cboTelehealth = New System.Windows.Forms.ComboBox()
        Me.lblCallCenter = New System.Windows.Forms.Label()
        Me.cboCallCenter = New System.Windows.Forms.ComboBox()
        Me.btnPerformQuery = New System.Windows.Forms.Button()
        Me.txtQuery = New System.Windows.Forms.TextBox()
        Me.txtQueryEng = New System.Windows.Forms.TextBox()
        Me.txtLocServer = New System.Windows.Forms.TextBox()
        Me.txtHTML = New System.Windows.Forms.TextBox()
        Me.tabCriteria.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabVendor.SuspendLayout()
        Me.tabModel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMVIID
        '
        Me.lblMVIID.AutoSize = True
        Me.lblMVIID.Location = New System.Drawing.Point(12, 15)
        Me.lblMVIID.Name = "lblMVIID"
        Me.lblMVIID.Text = "Hospice ID"
        '
        'InputMVIID
        '
        Me.InputMVIID.Location = New System.Drawing.Point(120, 12)
        Me.InputMVIID.MaxLength = 4
        Me.InputMVIID.Name = "InputMVIID"
        Me.InputMVIID.Size = New System.Drawing.Size(150, 20)
        Me.InputMVIID.TabIndex = 1
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(12, 43)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Text = "Password"
        '
        'InputPassword
        '
        Me.InputPassword.Location = New System.Drawing.Point(120, 40)
        Me.InputPassword.Name = "InputPassword"
        Me.InputPassword.UseSystemPasswordChar = True
        Me.InputPassword.Size = New System.Drawing.Size(150, 20)
        Me.InputPassword.TabIndex = 2
        '
        'lblSpecialGroup
        '
        Me.lblSpecialGroup.AutoSize = True
        Me.lblSpecialGroup.Location = New System.Drawing.Point(12, 71)
        Me.lblSpecialGroup.Name = "lblSpecialGroup"
        Me.lblSpecialGroup.Text = "Special Group"
        '
        'txtcSpecialGroup
        '
        Me.txtcSpecialGroup.Location = New System.Drawing.Point(120, 68)
        Me.txtcSpecialGroup.Name = "txtcSpecialGroup"
        Me.txtcSpecialGroup.Size = New System.Drawing.Size(150, 20)
        Me.txtcSpecialGroup.TabIndex = 3
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.Location = New System.Drawing.Point(8, 13)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Text = "Region"
        '
        'cboRegion
        '
        Me.cboRegion.Location = New System.Drawing.Point(170, 10)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(300, 21)
        Me.cboRegion.TabIndex = 0
        '
        'lblADCRange
        '
        Me.lblADCRange.AutoSize = True
        Me.lblADCRange.Location = New System.Drawing.Point(8, 39)
        Me.lblADCRange.Name = "lblADCRange"
        Me.lblADCRange.Text = "ADC Range"
        '
        'cboADCRange
        '
        Me.cboADCRange.Items.AddRange(New Object() {"Over 300"})
        Me.cboADCRange.Location = New System.Drawing.Point(170, 36)
        Me.cboADCRange.Name = "cboADCRange"
        Me.cboADCRange.Size = New System.Drawing.Size(300, 21)
        Me.cboADCRange.TabIndex = 1
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(8, 65)
        Me.lblState.Name = "lblState"
        Me.lblState.Text = "State"
        '
        'cboState
        '
        Me.cboState.Location = New System.Drawing.Point(170, 62)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(300, 21)
        Me.cboState.TabIndex = 2
        '
        'lblAreaType
        '
        Me.lblAreaType.AutoSize = True
        Me.lblAreaType.Location = New System.Drawing.Point(8, 91)
        Me.lblAreaType.Name = "lblAreaType"
        Me.lblAreaType.Text = "Service Area Type"
        '
        'cboAreaType
        '
        Me.cboAreaType.Location = New System.Drawing.Point(170, 88)
        Me.cboAreaType.Name = "cboAreaType"
        Me.cboAreaType.Size = New System.Drawing.Size(300, 21)
        Me.cboAreaType.TabIndex = 3
        '
        'lblFiscalInterm
        '
        Me.lblFiscalInterm.AutoSize = True
        Me.lblFiscalInterm.Location = New System.Drawing.Point(8, 117)
        Me.lblFiscalInterm.Name = "lblFiscalInterm"
        Me.lblFiscalInterm.Text = "Fiscal Intermediary"
        '
        'cboFiscalInterm
        '
        Me.cboFiscalInterm.Location = New System.Drawing.Point(170, 114)
        Me.cboFiscalInterm.Name = "cboFiscalInterm"
        Me.cboFiscalInterm.Size = New System.Drawing.Size(300, 21)
        Me.cboFiscalInterm.TabIndex = 4
        '
        'lblInpatient
        '
        Me.lblInpatient.AutoSize = True
        Me.lblInpatient.Location = New System.Drawing.Point(8, 143)
        Me.lblInpatient.Name = "lblInpatient"
        Me.lblInpatient.Text = "Inpatient Unit"
        '
        'cboInpatient
        '
        Me.cboInpatient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInpatient.Items.AddRange(New Object() {"", "Yes", "No", "0-25", "26-50", "51-75", "76-100"})
        Me.cboInpatient.Location = New System.Drawing.Point(170, 140)
        Me.cboInpatient.Name = "cboInpatient"
        Me.cboInpatient.Size = New System.Drawing.Size(300, 21)
        Me.cboInpatient.TabIndex = 5
        '
        'lblServiceLine
        '
        Me.lblServiceLine.AutoSize = True
        Me.lblServiceLine.Location = New System.Drawing.Point(8, 169)
        Me.lblServiceLine.Name = "lblServiceLine"
        Me.lblServiceLine.Text = "Palliative Care"
        '
        'cboServiceLine
        '
        Me.cboServiceLine.Location = New System.Drawing.Point(170, 166)
        Me.cboServiceLine.Name = "cboServiceLine"
        Me.cboServiceLine.Size = New System.Drawing.Size(300, 21)
        Me.cboServiceLine.TabIndex = 6
        '
        'lblOwner
        '
        Me.lblOwner.AutoSize = True
        Me.lblOwner.Location = New System.Drawing.Point(8, 195)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Text = "Ownership"
        '
        'cboOwner
        '
        Me.cboOwner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwner.Items.AddRange(New Object() {"", "Academic Affiliation", "Component of Home Health Entity", "Free-Standing/Community Owned", "Government", "Hospital or Health System Owned/Hospice operates as free-standing", "Hospital or Health System Owned/Managed by System", "Investor-Owned", "Other", "Other Healthcare System"})
        Me.cboOwner.Location = New System.Drawing.Point(170, 192)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(300, 21)
        Me.cboOwner.TabIndex = 7
        '
        'lblProfitStatus
        '
        Me.lblProfitStatus.AutoSize = True
        Me.lblProfitStatus.Location = New System.Drawing.Point(8, 221)
        Me.lblProfitStatus.Name = "lblProfitStatus"
        Me.lblProfitStatus.Text = "Profit Status"
        '
        'cboProfitStatus
        '
        Me.cboProfitStatus.Location = New System.Drawing.Point(170, 218)
        Me.cboProfitStatus.Name = "cboProfitStatus"
        Me.cboProfitStatus.Size = New System.Drawing.Size(300, 21)
        Me.cboProfitStatus.TabIndex = 8
        '
        'lblCertOfNeed
        '
        Me.lblCertOfNeed.AutoSize = True
        Me.lblCertOfNeed.Location = New System.Drawing.Point(8, 247)
        Me.lblCertOfNeed.Name = "lblCertOfNeed"
        Me.lblCertOfNeed.Text = "Certificate of Need"
        '
        'cboCertOfNeed
        '
        Me.cboCertOfNeed.Location = New System.Drawing.Point(170, 244)
        Me.cboCertOfNeed.Name = "cboCertOfNeed"
        Me.cboCertOfNeed.Size = New System.Drawing.Size(300, 21)
        Me.cboCertOfNeed.TabIndex = 9
        '
        'lblAccred
        '
        Me.lblAccred.AutoSize = True
        Me.lblAccred.Location = New System.Drawing.Point(8, 273)
        Me.lblAccred.Name = "lblAccred"
        Me.lblAccred.Text = "Accreditation"
        '
        'cboAccred
        '
        Me.cboAccred.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccred.Items.AddRange(New Object() {"", "None", "ACHC", "CHAP", "JCAHO"})
        Me.cboAccred.Location = New System.Drawing.Point(170, 270)
        Me.cboAccred.Name = "cboAccred"
        Me.cboAccred.Size = New System.Drawing.Size(300, 21)
        Me.cboAccred.TabIndex = 10
        '
        'lblPharmacy
        '
        Me.lblPharmacy.AutoSize = True
        Me.lblPharmacy.Location = New System.Drawing.Point(8, 13)
        Me.lblPharmacy.Name = "lblPharmacy"
        Me.lblPharmacy.Text = "Pharmacy"
        '
        'cboPharmacy
        '
        Me.cboPharmacy.Location = New System.Drawing.Point(170, 10)
        Me.cboPharmacy.Name = "cboPharmacy"
        Me.cboPharmacy.Size = New System.Drawing.Size(300, 21)
        Me.cboPharmacy.TabIndex = 0
        '
        'lblSupplies
        '
        Me.lblSupplies.AutoSize = True
        Me.lblSupplies.Location = New System.Drawing.Point(8, 39)
        Me.lblSupplies.Name = "lblSupplies"
        Me.lblSupplies.Text = "Medical Supplies"
        '
        'cboSupplies
        '
        Me.cboSupplies.Location = New System.Drawing.Point(170, 36)
        Me.cboSupplies.Name = "cboSupplies"
        Me.cboSupplies.Size = New System.Drawing.Size(300, 21)
        Me.cboSupplies.TabIndex = 1
        '
        'lblDME
        '
        Me.lblDME.AutoSize = True
        Me.lblDME.Location = New System.Drawing.Point(8, 65)
        Me.lblDME.Name = "lblDME"
        Me.lblDME.Text = "DME"
        '
        'cboDME
        '
        Me.cboDME.Location = New System.Drawing.Point(170, 62)
        Me.cboDME.Name = "cboDME"
        Me.cboDME.Size = New System.Drawing.Size(300, 21)
        Me.cboDME.TabIndex = 2
        '
        'lblPatient
        '
        Me.lblPatient.AutoSize = True
        Me.lblPatient.Location = New System.Drawing.Point(8, 91)
        Me.lblPatient.Name = "lblPatient"
        Me.lblPatient.Text = "Patient System"
        '
        'cboPatient
        '
        Me.cboPatient.Location = New System.Drawing.Point(170, 88)
        Me.cboPatient.Name = "cboPatient"
        Me.cboPatient.Size = New System.Drawing.Size(300, 21)
        Me.cboPatient.TabIndex = 3
        '
        'lblAccounting
        '
        Me.lblAccounting.AutoSize = True
        Me.lblAccounting.Location = New System.Drawing.Point(8, 117)
        Me.lblAccounting.Name = "lblAccounting"
        Me.lblAccounting.Text = "Accounting System"
        '
        'cboAccounting
        '
        Me.cboAccounting.Location = New System.Drawing.Point(170, 114)
        Me.cboAccounting.Name = "cboAccounting"
        Me.cboAccounting.Size = New System.Drawing.Size(300, 21)
        Me.cboAccounting.TabIndex = 4
        '
        'lblDonor
        '
        Me.lblDonor.AutoSize = True
        Me.lblDonor.Location = New System.Drawing.Point(8, 143)
        Me.lblDonor.Name = "lblDonor"
        Me.lblDonor.Text = "Donor System"
        '
        'cboDonor
        '
        Me.cboDonor.Location = New System.Drawing.Point(170, 140)
        Me.cboDonor.Name = "cboDonor"
        Me.cboDonor.Size = New System.Drawing.Size(300, 21)
        Me.cboDonor.TabIndex = 5
        '
        'lblMobilePhone
        '
        Me.lblMobilePhone.AutoSize = True
        Me.lblMobilePhone.Location = New System.Drawing.Point(8, 169)
        Me.lblMobilePhone.Name = "lblMobilePhone"
        Me.lblMobilePhone.Text = "Mobile Phone"
        '
        'cboMobilePhone
        '
        Me.cboMobilePhone.Location = New System.Drawing.Point(170, 166)
        Me.cboMobilePhone.Name = "cboMobilePhone"
        Me.cboMobilePhone.Size = New System.Drawing.Size(300, 21)
        Me.cboMobilePhone.TabIndex = 6
        '
        'lblLandlinePhone
        '
        Me.lblLandlinePhone.AutoSize = True
        Me.lblLandlinePhone.Location = New System.Drawing.Point(8, 195)
        Me.lblLandlinePhone.Name = "lblLandlinePhone"
        Me.lblLandlinePhone.Text = "Landline Phone"
        '
        'cboLandlinePhone
        '
        Me.cboLandlinePhone.Location = New System.Drawing.Point(170, 192)
        Me.cboLandlinePhone.Name = "cboLandlinePhone"
        Me.cboLandlinePhone.Size = New System.Drawing.Size(300, 21)
        Me.cboLandlinePhone.TabIndex = 7
        '
        'lblHealthInsurance
        '
        Me.lblHealthInsurance.AutoSize = True
        Me.lblHealthInsurance.Location = New System.Drawing.Point(8, 221)
        Me.lblHealthInsurance.Name = "lblHealthInsurance"
        Me.lblHealthInsurance.Text = "Health Insurance"
        '
        'cboHealthInsurance
        '
        Me.cboHealthInsurance.Location = New System.Drawing.Point(170, 218)
        Me.cboHealthInsurance.Name = "cboHealthInsurance"
        Me.cboHealthInsurance.Size = New System.Drawing.Size(300, 21)
        Me.cboHealthInsurance.TabIndex = 8
        '
        'lblRetirementInsurance
        '
        Me.lblRetirementInsurance.AutoSize = True
        Me.lblRetirementInsurance.Location = New System.Drawing.Point(8, 247)
        Me.lblRetirementInsurance.Name = "lblRetirementInsurance"
        Me.lblRetirementInsurance.Text = "Retirement Insurance"
        '
        'cboRetirementInsurance
        '
        Me.cboRetirementInsurance.Location = New System.Drawing.Point(170, 244)
        Me.cboRetirementInsurance.Name = "cboRetirementInsurance"
        Me.cboRetirementInsurance.Size = New System.Drawing.Size(300, 21)
        Me.cboRetirementInsurance.TabIndex = 9
        '
        'lblBusinessInsurance
        '
        Me.lblBusinessInsurance.AutoSize = True
        Me.lblBusinessInsurance.Location = New System.Drawing.Point(8, 273)
        Me.lblBusinessInsurance.Name = "lblBusinessInsurance"
        Me.lblBusinessInsurance.Text = "Business Insurance"
        '
        'cboBusinessInsurance
        '
        Me.cboBusinessInsurance.Location = New System.Drawing.Point(170, 270)
        Me.cboBusinessInsurance.Name = "cboBusinessInsurance"
        Me.cboBusinessInsurance.Size = New System.Drawing.Size(300, 21)
        Me.cboBusinessInsurance.TabIndex = 10
        '
        'lblBusinessConsultant
        '
        Me.lblBusinessConsultant.AutoSize = True
        Me.lblBusinessConsultant.Location = New System.Drawing.Point(8, 299)
        Me.lblBusinessConsultant.Name = "lblBusinessConsultant"
        Me.lblBusinessConsultant.Text = "Business Consultant"
        '
        'cboBusinessConsultant
        '
        Me.cboBusinessConsultant.Location = New System.Drawing.Point(170, 296)
        Me.cboBusinessConsultant.Name = "cboBusinessConsultant"
        Me.cboBusinessConsultant.Size = New System.Drawing.Size(300, 21)
        Me.cboBusinessConsultant.TabIndex = 11
        '
        'lblClinicalDocument
        '
        Me.lblClinicalDocument.AutoSize = True
        Me.lblClinicalDocument.Location = New System.Drawing.Point(8, 325)
        Me.lblClinicalDocument.Name = "lblClinicalDocument"
        Me.lblClinicalDocument.Text = "Clinical Documentation"
        '
        'cboClinicalDocument
        '
        Me.cboClinicalDocument.Location = New System.Drawing.Point(170, 322)
        Me.cboClinicalDocument.Name = "cboClinicalDocument"
        Me.cboClinicalDocument.Size = New System.Drawing.Size(300, 21)
        Me.cboClinicalDocument.TabIndex = 12
        '
        'lblHiringSystem
        '
        Me.lblHiringSystem.AutoSize = True
        Me.lblHiringSystem.Location = New System.Drawing.Point(8, 351)
        Me.lblHiringSystem.Name = "lblHiringSystem"
        Me.lblHiringSystem.Text = "Hiring System"
        '
        'cboHiringSystem
        '
        Me.cboHiringSystem.Location = New System.Drawing.Point(170, 348)
        Me.cboHiringSystem.Name = "cboHiringSystem"
        Me.cboHiringSystem.Size = New System.Drawing.Size(300, 21)
        Me.cboHiringSystem.TabIndex = 13
        '
        'lblBillingConsulting
        '
        Me.lblBillingConsulting.AutoSize = True
        Me.lblBillingConsulting.Location = New System.Drawing.Point(8, 377)
        Me.lblBillingConsulting.Name = "lblBillingConsulting"
        Me.lblBillingConsulting.Text = "Billing Consulting"
        '
        'cboBillingConsulting
        '
        Me.cboBillingConsulting.Location = New System.Drawing.Point(170, 374)
        Me.cboBillingConsulting.Name = "cboBillingConsulting"
        Me.cboBillingConsulting.Size = New System.Drawing.Size(300, 21)
        Me.cboBillingConsulting.TabIndex = 14
        '
        'lblPayroll
        '
        Me.lblPayroll.AutoSize = True
        Me.lblPayroll.Location = New System.Drawing.Point(8, 403)
        Me.lblPayroll.Name = "lblPayroll"
        Me.lblPayroll.Text = "Payroll"
        '
        'cboPayroll
        '
        Me.cboPayroll.Location = New System.Drawing.Point(170, 400)
        Me.cboPayroll.Name = "cboPayroll"
        Me.cboPayroll.Size = New System.Drawing.Size(300, 21)
        Me.cboPayroll.TabIndex = 15
        '
        'lblOpenAccess
        '
        Me.lblOpenAccess.AutoSize = True
        Me.lblOpenAccess.Location = New System.Drawing.Point(8, 13)
        Me.lblOpenAccess.Name = "lblOpenAccess"
        Me.lblOpenAccess.Text = "Open Access"
        '
        'cboOpenAccess
        '
        Me.cboOpenAccess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenAccess.Items.AddRange(New Object() {"", "Aggressive - Pays for chemo radiation dialysis transfusions etc.", "Moderate - Pays for chemo & radiation", "Not Open Access"})
        Me.cboOpenAccess.Location = New System.Drawing.Point(170, 10)
        Me.cboOpenAccess.Name = "cboOpenAccess"
        Me.cboOpenAccess.Size = New System.Drawing.Size(300, 21)
        Me.cboOpenAccess.TabIndex = 0
        '
        'lblOnCall
        '
        Me.lblOnCall.AutoSize = True
        Me.lblOnCall.Location = New System.Drawing.Point(8, 39)
        Me.lblOnCall.Name = "lblOnCall"
        Me.lblOnCall.Text = "On Call Practice"
        '
        'cboOnCall
        '
        Me.cboOnCall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOnCall.Items.AddRange(New Object() {"", "Dedicated Only", "Regular Staff Only", "Outsource to Contracted entity", "Mix", "Other"})
        Me.cboOnCall.Location = New System.Drawing.Point(170, 36)
        Me.cboOnCall.Name = "cboOnCall"
        Me.cboOnCall.Size = New System.Drawing.Size(300, 21)
        Me.cboOnCall.TabIndex = 1
        '
        'lblPhysician
        '
        Me.lblPhysician.AutoSize = True
        Me.lblPhysician.Location = New System.Drawing.Point(8, 65)
        Me.lblPhysician.Name = "lblPhysician"
        Me.lblPhysician.Text = "Physician Practice"
        '
        'cboPhysician
        '
        Me.cboPhysician.Location = New System.Drawing.Point(170, 62)
        Me.cboPhysician.Name = "cboPhysician"
        Me.cboPhysician.Size = New System.Drawing.Size(300, 21)
        Me.cboPhysician.TabIndex = 2
        '
        'lblCancer
        '
        Me.lblCancer.AutoSize = True
        Me.lblCancer.Location = New System.Drawing.Point(8, 91)
        Me.lblCancer.Name = "lblCancer"
        Me.lblCancer.Text = "Cancer Mix"
        '
        'cboCancer
        '
        Me.cboCancer.Location = New System.Drawing.Point(170, 88)
        Me.cboCancer.Name = "cboCancer"
        Me.cboCancer.Size = New System.Drawing.Size(300, 21)
        Me.cboCancer.TabIndex = 3
        '
        'lblFacility
        '
        Me.lblFacility.AutoSize = True
        Me.lblFacility.Location = New System.Drawing.Point(8, 117)
        Me.lblFacility.Name = "lblFacility"
        Me.lblFacility.Text = "Facility Team"
        '
        'cboFacility
        '
        Me.cboFacility.Items.AddRange(New Object() {"No", "Yes"})
        Me.cboFacility.Location = New System.Drawing.Point(170, 114)
        Me.cboFacility.Name = "cboFacility"
        Me.cboFacility.Size = New System.Drawing.Size(300, 21)
        Me.cboFacility.TabIndex = 4
        '
        'lblContinuous
        '
        Me.lblContinuous.AutoSize = True
        Me.lblContinuous.Location = New System.Drawing.Point(8, 143)
        Me.lblContinuous.Name = "lblContinuous"
        Me.lblContinuous.Text = "Continuous Care"
        '
        'cboContinuous
        '
        Me.cboContinuous.Items.AddRange(New Object() {"No", "Yes"})
        Me.cboContinuous.Location = New System.Drawing.Point(170, 140)
        Me.cboContinuous.Name = "cboContinuous"
        Me.cboContinuous.Size = New System.Drawing.Size(300, 21)
        Me.cboContinuous.TabIndex = 5
        '
        'lblIncentive
        '
        Me.lblIncentive.AutoSize = True
        Me.lblIncentive.Location = New System.Drawing.Point(8, 169)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.Text = "Marketing Incentive"
        '
        'cboIncentive
        '
        Me.cboIncentive.Items.AddRange(New Object() {"No", "Yes"})
        Me.cboIncentive.Location = New System.Drawing.Point(170, 166)
        Me.cboIncentive.Name = "cboIncentive"
        Me.cboIncentive.Size = New System.Drawing.Size(300, 21)
        Me.cboIncentive.TabIndex = 6
        '
        'lblRemoteDevices
        '
        Me.lblRemoteDevices.AutoSize = True
        Me.lblRemoteDevices.Location = New System.Drawing.Point(8, 195)
        Me.lblRemoteDevices.Name = "lblRemoteDevices"
        Me.lblRemoteDevices.Text = "Remote Devices"
        '
        'cboRemoteDevices
        '
        Me.cboRemoteDevices.Location = New System.Drawing.Point(170, 192)
        Me.cboRemoteDevices.Name = "cboRemoteDevices"
        Me.cboRemoteDevices.Size = New System.Drawing.Size(300, 21)
        Me.cboRemoteDevices.TabIndex = 7
        '
        'lblWebBased
        '
        Me.lblWebBased.AutoSize = True
        Me.lblWebBased.Location = New System.Drawing.Point(8, 221)
        Me.lblWebBased.Name = "lblWebBased"
        Me.lblWebBased.Text = "Web Based"
        '
        'cboWebBased
        '
        Me.cboWebBased.Location = New System.Drawing.Point(170, 218)
        Me.cboWebBased.Name = "cboWebBased"
        Me.cboWebBased.Size = New System.Drawing.Size(300, 21)
        Me.cboWebBased.TabIndex = 8
        '
        'lblMileagePractice
        '
        Me.lblMileagePractice.AutoSize = True
        Me.lblMileagePractice.Location = New System.Drawing.Point(8, 247)
        Me.lblMileagePractice.Name = "lblMileagePractice"
        Me.lblMileagePractice.Text = "Mileage Practice"
        '
        'cboMileagePractice
        '
        Me.cboMileagePractice.Location = New System.Drawing.Point(170, 244)
        Me.cboMileagePractice.Name = "cboMileagePractice"
        Me.cboMileagePractice.Size = New System.Drawing.Size(300, 21)
        Me.cboMileagePractice.TabIndex = 9
        '
        'lblTelehealth
        '
        Me.lblTelehealth.AutoSize = True
        Me.lblTelehealth.Location = New System.Drawing.Point(8, 273)
        Me.lblTelehealth.Name = "lblTelehealth"
        Me.lblTelehealth.Text = "Telehealth"
        '
        'cboTelehealth
        '
        Me.cboTelehealth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTelehealth.Items.AddRange(New Object() {"", "Aggressive", "Limited", "Contract", "None"})
        Me.cboTelehealth.Location = New System.Drawing.Point(170, 270)
        Me.cboTelehealth.Name = "cboTelehealth"
        Me.cboTelehealth.Size = New System.Drawing.Size(300, 21)
        Me.cboTelehealth.TabIndex = 10
        '
        'lblCallCenter
        '
        Me.lblCallCenter.AutoSize = True
        Me.lblCallCenter.Location = New System.Drawing.Point(8, 299)
        Me.lblCallCenter.Name = "lblCallCenter"
        Me.lblCallCenter.Text = "Call Center"
        '
        'cboCallCenter
        '
        Me.cboCallCenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCallCenter.Items.AddRange(New Object() {"", "In-House", "Outsource National", "Outsource Local", "Mix"})
        Me.cboCallCenter.Location = New System.Drawing.Point(170, 296)
        Me.cboCallCenter.Name = "cboCallCenter"
        Me.cboCallCenter.Size = New System.Drawing.Size(300, 21)
        Me.cboCallCenter.TabIndex = 11
        '
        'tabCriteria
        '
        Me.tabCriteria.Controls.Add(Me.tabGeneral)
        Me.tabCriteria.Controls.Add(Me.tabVendor)
        Me.tabCriteria.Controls.Add(Me.tabModel)
        Me.tabCriteria.Location = New System.Drawing.Point(12, 100)
        Me.tabCriteria.Name = "tabCriteria"
        Me.tabCriteria.SelectedIndex = 0
        Me.tabCriteria.Size = New System.Drawing.Size(490, 470)
        Me.tabCriteria.TabIndex = 4
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.lblRegion)
        Me.tabGeneral.Controls.Add(Me.cboRegion)
        Me.tabGeneral.Controls.Add(Me.lblADCRange)
        Me.tabGeneral.Controls.Add(Me.cboADCRange)
        Me.tabGeneral.Controls.Add(Me.lblState)
        Me.tabGeneral.Controls.Add(Me.cboState)
        Me.tabGeneral.Controls.Add(Me.lblAreaType)
        Me.tabGeneral.Controls.Add(Me.cboAreaType)
        Me.tabGeneral.Controls.Add(Me.lblFiscalInterm)
        Me.tabGeneral.Controls.Add(Me.cboFiscalInterm)
        Me.tabGeneral.Controls.Add(Me.lblInpatient)
        Me.tabGeneral.Controls.Add(Me.cboInpatient)
        Me.tabGeneral.Controls.Add(Me.lblServiceLine)
        Me.tabGeneral.Controls.Add(Me.cboServiceLine)
        Me.tabGeneral.Controls.Add(Me.lblOwner)
        Me.tabGeneral.Controls.Add(Me.cboOwner)
        Me.tabGeneral.Controls.Add(Me.lblProfitStatus)
        Me.tabGeneral.Controls.Add(Me.cboProfitStatus)
        Me.tabGeneral.Controls.Add(Me.lblCertOfNeed)
        Me.tabGeneral.Controls.Add(Me.cboCertOfNeed)
        Me.tabGeneral.Controls.Add(Me.lblAccred)
        Me.tabGeneral.Controls.Add(Me.cboAccred)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Size = New System.Drawing.Size(482, 444)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'tabVendor
        '
        Me.tabVendor.Controls.Add(Me.lblPharmacy)
        Me.tabVendor.Controls.Add(Me.cboPharmacy)
        Me.tabVendor.Controls.Add(Me.lblSupplies)
        Me.tabVendor.Controls.Add(Me.cboSupplies)
        Me.tabVendor.Controls.Add(Me.lblDME)
        Me.tabVendor.Controls.Add(Me.cboDME)
        Me.tabVendor.Controls.Add(Me.lblPatient)
        Me.tabVendor.Controls.Add(Me.cboPatient)
        Me.tabVendor.Controls.Add(Me.lblAccounting)
        Me.tabVendor.Controls.Add(Me.cboAccounting)
        Me.tabVendor.Controls.Add(Me.lblDonor)
        Me.tabVendor.Controls.Add(Me.cboDonor)
        Me.tabVendor.Controls.Add(Me.lblMobilePhone)
        Me.tabVendor.Controls.Add(Me.cboMobilePhone)
        Me.tabVendor.Controls.Add(Me.lblLandlinePhone)
        Me.tabVendor.Controls.Add(Me.cboLandlinePhone)
        Me.tabVendor.Controls.Add(Me.lblHealthInsurance)
        Me.tabVendor.Controls.Add(Me.cboHealthInsurance)
        Me.tabVendor.Controls.Add(Me.lblRetirementInsurance)
        Me.tabVendor.Controls.Add(Me.cboRetirementInsurance)
        Me.tabVendor.Controls.Add(Me.lblBusinessInsurance)
        Me.tabVendor.Controls.Add(Me.cboBusinessInsurance)
        Me.tabVendor.Controls.Add(Me.lblBusinessConsultant)
        Me.tabVendor.Controls.Add(Me.cboBusinessConsultant)
        Me.tabVendor.Controls.Add(Me.lblClinicalDocument)
        Me.tabVendor.Controls.Add(Me.cboClinicalDocument)
        Me.tabVendor.Controls.Add(Me.lblHiringSystem)
        Me.tabVendor.Controls.Add(Me.cboHiringSystem)
        Me.tabVendor.Controls.Add(Me.lblBillingConsulting)
        Me.tabVendor.Controls.Add(Me.cboBillingConsulting)
        Me.tabVendor.Controls.Add(Me.lblPayroll)
        Me.tabVendor.Controls.Add(Me.cboPayroll)
        Me.tabVendor.Location = New System.Drawing.Point(4, 22)
        Me.tabVendor.Name = "tabVendor"
        Me.tabVendor.Size = New System.Drawing.Size(482, 444)
        Me.tabVendor.TabIndex = 1
        Me.tabVendor.Text = "Vendor"
        Me.tabVendor.UseVisualStyleBackColor = True
        '
        'tabModel
        '
        Me.tabModel.Controls.Add(Me.lblOpenAccess)
        Me.tabModel.Controls.Add(Me.cboOpenAccess)
        Me.tabModel.Controls.Add(Me.lblOnCall)
        Me.tabModel.Controls.Add(Me.cboOnCall)
        Me.tabModel.Controls.Add(Me.lblPhysician)
        Me.tabModel.Controls.Add(Me.cboPhysician)
        Me.tabModel.Controls.Add(Me.lblCancer)
        Me.tabModel.Controls.Add(Me.cboCancer)
        Me.tabModel.Controls.Add(Me.lblFacility)
        Me.tabModel.Controls.Add(Me.cboFacility)
        Me.tabModel.Controls.Add(Me.lblContinuous)
        Me.tabModel.Controls.Add(Me.cboContinuous)
        Me.tabModel.Controls.Add(Me.lblIncentive)
        Me.tabModel.Controls.Add(Me.cboIncentive)
        Me.tabModel.Controls.Add(Me.lblRemoteDevices)
        Me.tabModel.Controls.Add(Me.cboRemoteDevices)
        Me.tabModel.Controls.Add(Me.lblWebBased)
        Me.tabModel.Controls.Add(Me.cboWebBased)
        Me.tabModel.Controls.Add(Me.lblMileagePractice)
        Me.tabModel.Controls.Add(Me.cboMileagePractice)
        Me.tabModel.Controls.Add(Me.lblTelehealth)
        Me.tabModel.Controls.Add(Me.cboTelehealth)
        Me.tabModel.Controls.Add(Me.lblCallCenter)
        Me.tabModel.Controls.Add(Me.cboCallCenter)
        Me.tabModel.Location = New System.Drawing.Point(4, 22)
        Me.tabModel.Name = "tabModel"
        Me.tabModel.Size = New System.Drawing.Size(482, 444)
        Me.tabModel.TabIndex = 2
        Me.tabModel.Text = "Model"
        Me.tabModel.UseVisualStyleBackColor = True
        '
        'btnPerformQuery
        '
        Me.btnPerformQuery.Location = New System.Drawing.Point(352, 40)
        Me.btnPerformQuery.Name = "btnPerformQuery"
        Me.btnPerformQuery.Size = New System.Drawing.Size(150, 48)
        Me.btnPerformQuery.TabIndex = 5
        Me.btnPerformQuery.Text = "Perform Query"
        Me.btnPerformQuery.UseVisualStyleBackColor = True
        '
        'txtQuery
        '
        Me.txtQuery.Enabled = False
        Me.txtQuery.Location = New System.Drawing.Point(514, 12)
        Me.txtQuery.Multiline = True
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuery.Size = New System.Drawing.Size(240, 120)
        Me.txtQuery.TabIndex = 6
        Me.txtQuery.Visible = False
        '
        'txtQueryEng
        '
        Me.txtQueryEng.Enabled = False
        Me.txtQueryEng.Location = New System.Drawing.Point(514, 140)
        Me.txtQueryEng.Multiline = True
        Me.txtQueryEng.Name = "txtQueryEng"
        Me.txtQueryEng.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQueryEng.Size = New System.Drawing.Size(240, 60)
        Me.txtQueryEng.TabIndex = 7
        Me.txtQueryEng.Visible = False
        '
        'txtLocServer
        '
        Me.txtLocServer.Enabled = False
        Me.txtLocServer.Location = New System.Drawing.Point(514, 208)
        Me.txtLocServer.Multiline = True
        Me.txtLocServer.Name = "txtLocServer"
        Me.txtLocServer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLocServer.Size = New System.Drawing.Size(240, 60)
        Me.txtLocServer.TabIndex = 8
        Me.txtLocServer.Visible = False
        '
        'txtHTML
        '
        Me.txtHTML.Enabled = False
        Me.txtHTML.Location = New System.Drawing.Point(514, 276)
        Me.txtHTML.Multiline = True
        Me.txtHTML.Name = "txtHTML"
        Me.txtHTML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHTML.Size = New System.Drawing.Size(240, 330)
        Me.txtHTML.TabIndex = 9
        Me.txtHTML.Visible = False
        '
        'FrmQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 582)
        Me.Controls.Add(Me.txtHTML)
        Me.Controls.Add(Me.txtLocServer)
        Me.Controls.Add(Me.txtQueryEng)
        Me.Controls.Add(Me.txtQuery)
        Me.Controls.Add(Me.btnPerformQuery)
        Me.Controls.Add(Me.tabCriteria)
        Me.Controls.Add(Me.txtcSpecialGroup)
        Me.Controls.Add(Me.lblSpecialGroup)
        Me.Controls.Add(Me.InputPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.InputMVIID)
        Me.Controls.Add(Me.lblMVIID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmQuery"
        Me.Text = "NORRIRA: Benchmark Query"
        Me.tabCriteria.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabGeneral.PerformLayout()
        Me.tabVendor.ResumeLayout(False)
        Me.tabVendor.PerformLayout()
        Me.tabModel.ResumeLayout(False)
        Me.tabModel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMVIID As System.Windows.Forms.Label
    Friend WithEvents InputMVIID As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents InputPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblSpecialGroup As System.Windows.Forms.Label
    Friend WithEvents txtcSpecialGroup As System.Windows.Forms.TextBox
    Friend WithEvents tabCriteria As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tabVendor As System.Windows.Forms.TabPage
    Friend WithEvents tabModel As System.Windows.Forms.TabPage
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents cboRegion As System.Windows.Forms.ComboBox
    Friend WithEvents lblADCRange As System.Windows.Forms.Label
    Friend WithEvents cboADCRange As System.Windows.Forms.ComboBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents lblAreaType As System.Windows.Forms.Label
    Friend WithEvents cboAreaType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFiscalInterm As System.Windows.Forms.Label
    Friend WithEvents cboFiscalInterm As System.Windows.Forms.ComboBox
    Friend WithEvents lblInpatient As System.Windows.Forms.Label
    Friend WithEvents cboInpatient As System.Windows.Forms.ComboBox
    Friend WithEvents lblServiceLine As System.Windows.Forms.Label
    Friend WithEvents cboServiceLine As System.Windows.Forms.ComboBox
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents cboOwner As System.Windows.Forms.ComboBox
    Friend WithEvents lblProfitStatus As System.Windows.Forms.Label
    Friend WithEvents cboProfitStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblCertOfNeed As System.Windows.Forms.Label
    Friend WithEvents cboCertOfNeed As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccred As System.Windows.Forms.Label
    Friend WithEvents cboAccred As System.Windows.Forms.ComboBox
    Friend WithEvents lblPharmacy As System.Windows.Forms.Label
    Friend WithEvents cboPharmacy As System.Windows.Forms.ComboBox
    Friend WithEvents lblSupplies As System.Windows.Forms.Label
    Friend WithEvents cboSupplies As System.Windows.Forms.ComboBox
    Friend WithEvents lblDME As System.Windows.Forms.Label
    Friend WithEvents cboDME As System.Windows.Forms.ComboBox
    Friend WithEvents lblPatient As System.Windows.Forms.Label
    Friend WithEvents cboPatient As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccounting As System.Windows.Forms.Label
    Friend WithEvents cboAccounting As System.Windows.Forms.ComboBox
    Friend WithEvents lblDonor As System.Windows.Forms.Label
    Friend WithEvents cboDonor As System.Windows.Forms.ComboBox
    Friend WithEvents lblMobilePhone As System.Windows.Forms.Label
    Friend WithEvents cboMobilePhone As System.Windows.Forms.ComboBox
    Friend WithEvents lblLandlinePhone As System.Windows.Forms.Label
    Friend WithEvents cboLandlinePhone As System.Windows.Forms.ComboBox
    Friend WithEvents lblHealthInsurance As System.Windows.Forms.Label
    Friend WithEvents cboHealthInsurance As System.Windows.Forms.ComboBox
    Friend WithEvents lblRetirementInsurance As System.Windows.Forms.Label
    Friend WithEvents cboRetirementInsurance As System.Windows.Forms.ComboBox
    Friend WithEvents lblBusinessInsurance As System.Windows.Forms.Label
    Friend WithEvents cboBusinessInsurance As System.Windows.Forms.ComboBox
    Friend WithEvents lblBusinessConsultant As System.Windows.Forms.Label
    Friend WithEvents cboBusinessConsultant As System.Windows.Forms.ComboBox
    Friend WithEvents lblClinicalDocument As System.Windows.Forms.Label
    Friend WithEvents cboClinicalDocument As System.Windows.Forms.ComboBox
    Friend WithEvents lblHiringSystem As System.Windows.Forms.Label
    Friend WithEvents cboHiringSystem As System.Windows.Forms.ComboBox
    Friend WithEvents lblBillingConsulting As System.Windows.Forms.Label
    Friend WithEvents cboBillingConsulting As System.Windows.Forms.ComboBox
    Friend WithEvents lblPayroll As System.Windows.Forms.Label
    Friend WithEvents cboPayroll As System.Windows.Forms.ComboBox
    Friend WithEvents lblOpenAccess As System.Windows.Forms.Label
    Friend WithEvents cboOpenAccess As System.Windows.Forms.ComboBox
    Friend WithEvents lblOnCall As System.Windows.Forms.Label
    Friend WithEvents cboOnCall As System.Windows.Forms.ComboBox
    Friend WithEvents lblPhysician As System.Windows.Forms.Label
    Friend WithEvents cboPhysician As System.Windows.Forms.ComboBox
    Friend WithEvents lblCancer As System.Windows.Forms.Label
    Friend WithEvents cboCancer As System.Windows.Forms.ComboBox
    Friend WithEvents lblFacility As System.Windows.Forms.Label
    Friend WithEvents cboFacility As System.Windows.Forms.ComboBox
    Friend WithEvents lblContinuous As System.Windows.Forms.Label
    Friend WithEvents cboContinuous As System.Windows.Forms.ComboBox
    Friend WithEvents lblIncentive As System.Windows.Forms.Label
    Friend WithEvents cboIncentive As System.Windows.Forms.ComboBox
    Friend WithEvents lblRemoteDevices As System.Windows.Forms.Label
    Friend WithEvents cboRemoteDevices As System.Windows.Forms.ComboBox
    Friend WithEvents lblWebBased As System.Windows.Forms.Label
    Friend WithEvents cboWebBased As System.Windows.Forms.ComboBox
    Friend WithEvents lblMileagePractice As System.Windows.Forms.Label
    Friend WithEvents cboMileagePractice As System.Windows.Forms.ComboBox
    Friend WithEvents lblTelehealth As System.Windows.Forms.Label
    Friend WithEvents cboTelehealth As System.Windows.Forms.ComboBox
    Friend WithEvents lblCallCenter As System.Windows.Forms.Label
    Friend WithEvents cboCallCenter As System.Windows.Forms.ComboBox
    Friend WithEvents btnPerformQuery As System.Windows.Forms.Button
    Friend WithEvents txtQuery As System.Windows.Forms.TextBox
    Friend WithEvents txtQueryEng As System.Windows.Forms.TextBox
    Friend WithEvents txtLocServer As System.Windows.Forms.TextBox
    Friend WithEvents txtHTML As System.Windows.Forms.TextBox
End Class
