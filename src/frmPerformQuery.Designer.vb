<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPerformQuery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPerformQuery))
        Me.lblLocateServer = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnTryAgain = New System.Windows.Forms.Button()
        Me.labExcelCnt = New System.Windows.Forms.Label()
        Me.labResultsCnt = New System.Windows.Forms.Label()
        Me.shpResults = New System.Windows.Forms.PictureBox()
        Me.shpQuery = New System.Windows.Forms.PictureBox()
        Me.shpReset = New System.Windows.Forms.PictureBox()
        Me.shpExcel = New System.Windows.Forms.PictureBox()
        Me.shpPassword = New System.Windows.Forms.PictureBox()
        Me.shpServer = New System.Windows.Forms.PictureBox()
        Me.imgLegend = New System.Windows.Forms.PictureBox()
        Me.lblQueuedReport = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        CType(Me.shpResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shpQuery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shpReset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shpExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shpPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shpServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLegend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLocateServer
        '
        Me.lblLocateServer.AutoSize = True
        Me.lblLocateServer.BackColor = System.Drawing.Color.Transparent
        Me.lblLocateServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocateServer.Location = New System.Drawing.Point(27, 26)
        Me.lblLocateServer.Name = "lblLocateServer"
        Me.lblLocateServer.Size = New System.Drawing.Size(91, 16)
        Me.lblLocateServer.TabIndex = 1
        Me.lblLocateServer.Text = "Locate Server"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 16)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Check Password"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 16)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Reset Results"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(27, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 16)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Perform Query"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 242)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 16)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Get Results"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(27, 287)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 16)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Build Excel"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(27, 306)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 16)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Workbook"
        '
        'btnTryAgain
        '
        Me.btnTryAgain.Enabled = False
        Me.btnTryAgain.Location = New System.Drawing.Point(90, 336)
        Me.btnTryAgain.Name = "btnTryAgain"
        Me.btnTryAgain.Size = New System.Drawing.Size(89, 28)
        Me.btnTryAgain.TabIndex = 21
        Me.btnTryAgain.Text = "Try Again"
        Me.btnTryAgain.UseVisualStyleBackColor = True
        '
        'labExcelCnt
        '
        Me.labExcelCnt.AutoSize = True
        Me.labExcelCnt.BackColor = System.Drawing.Color.Transparent
        Me.labExcelCnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labExcelCnt.Location = New System.Drawing.Point(170, 298)
        Me.labExcelCnt.Margin = New System.Windows.Forms.Padding(0)
        Me.labExcelCnt.Name = "labExcelCnt"
        Me.labExcelCnt.Size = New System.Drawing.Size(0, 16)
        Me.labExcelCnt.TabIndex = 28
        '
        'labResultsCnt
        '
        Me.labResultsCnt.AutoSize = True
        Me.labResultsCnt.BackColor = System.Drawing.Color.Transparent
        Me.labResultsCnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labResultsCnt.Location = New System.Drawing.Point(170, 240)
        Me.labResultsCnt.Margin = New System.Windows.Forms.Padding(0)
        Me.labResultsCnt.Name = "labResultsCnt"
        Me.labResultsCnt.Size = New System.Drawing.Size(0, 16)
        Me.labResultsCnt.TabIndex = 35
        '
        'shpResults
        '
        Me.shpResults.BackColor = System.Drawing.Color.Transparent
        Me.shpResults.BackgroundImage = CType(resources.GetObject("shpResults.BackgroundImage"), System.Drawing.Image)
        Me.shpResults.ErrorImage = Nothing
        Me.shpResults.Location = New System.Drawing.Point(158, 228)
        Me.shpResults.Name = "shpResults"
        Me.shpResults.Size = New System.Drawing.Size(48, 48)
        Me.shpResults.TabIndex = 34
        Me.shpResults.TabStop = False
        '
        'shpQuery
        '
        Me.shpQuery.BackColor = System.Drawing.Color.Transparent
        Me.shpQuery.BackgroundImage = CType(resources.GetObject("shpQuery.BackgroundImage"), System.Drawing.Image)
        Me.shpQuery.ErrorImage = Nothing
        Me.shpQuery.Location = New System.Drawing.Point(158, 174)
        Me.shpQuery.Name = "shpQuery"
        Me.shpQuery.Size = New System.Drawing.Size(48, 48)
        Me.shpQuery.TabIndex = 33
        Me.shpQuery.TabStop = False
        '
        'shpReset
        '
        Me.shpReset.BackColor = System.Drawing.Color.Transparent
        Me.shpReset.BackgroundImage = CType(resources.GetObject("shpReset.BackgroundImage"), System.Drawing.Image)
        Me.shpReset.ErrorImage = Nothing
        Me.shpReset.Location = New System.Drawing.Point(158, 120)
        Me.shpReset.Name = "shpReset"
        Me.shpReset.Size = New System.Drawing.Size(48, 48)
        Me.shpReset.TabIndex = 32
        Me.shpReset.TabStop = False
        '
        'shpExcel
        '
        Me.shpExcel.BackColor = System.Drawing.Color.Transparent
        Me.shpExcel.BackgroundImage = CType(resources.GetObject("shpExcel.BackgroundImage"), System.Drawing.Image)
        Me.shpExcel.ErrorImage = Nothing
        Me.shpExcel.Location = New System.Drawing.Point(158, 282)
        Me.shpExcel.Name = "shpExcel"
        Me.shpExcel.Size = New System.Drawing.Size(48, 48)
        Me.shpExcel.TabIndex = 31
        Me.shpExcel.TabStop = False
        '
        'shpPassword
        '
        Me.shpPassword.BackColor = System.Drawing.Color.Transparent
        Me.shpPassword.BackgroundImage = CType(resources.GetObject("shpPassword.BackgroundImage"), System.Drawing.Image)
        Me.shpPassword.ErrorImage = Nothing
        Me.shpPassword.Location = New System.Drawing.Point(158, 66)
        Me.shpPassword.Name = "shpPassword"
        Me.shpPassword.Size = New System.Drawing.Size(48, 48)
        Me.shpPassword.TabIndex = 30
        Me.shpPassword.TabStop = False
        '
        'shpServer
        '
        Me.shpServer.BackColor = System.Drawing.Color.Transparent
        Me.shpServer.BackgroundImage = CType(resources.GetObject("shpServer.BackgroundImage"), System.Drawing.Image)
        Me.shpServer.ErrorImage = Nothing
        Me.shpServer.Location = New System.Drawing.Point(158, 12)
        Me.shpServer.Name = "shpServer"
        Me.shpServer.Size = New System.Drawing.Size(48, 48)
        Me.shpServer.TabIndex = 29
        Me.shpServer.TabStop = False
        '
        'imgLegend
        '
        Me.imgLegend.BackgroundImage = My.Resources.Resources.Legend
        Me.imgLegend.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgLegend.ErrorImage = Nothing
        Me.imgLegend.Location = New System.Drawing.Point(229, 12)
        Me.imgLegend.Name = "imgLegend"
        Me.imgLegend.Size = New System.Drawing.Size(22, 92)
        Me.imgLegend.TabIndex = 14
        Me.imgLegend.TabStop = False
        '
        'lblQueuedReport
        '
        Me.lblQueuedReport.AutoSize = True
        Me.lblQueuedReport.BackColor = System.Drawing.Color.Transparent
        Me.lblQueuedReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQueuedReport.Location = New System.Drawing.Point(27, 367)
        Me.lblQueuedReport.Name = "lblQueuedReport"
        Me.lblQueuedReport.Size = New System.Drawing.Size(103, 16)
        Me.lblQueuedReport.TabIndex = 36
        Me.lblQueuedReport.Text = "Running Report:"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(210, 336)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(42, 26)
        Me.lblVersion.TabIndex = 37
        Me.lblVersion.Text = "Version" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "24.0.0"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmPerformQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 391)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblQueuedReport)
        Me.Controls.Add(Me.labResultsCnt)
        Me.Controls.Add(Me.shpResults)
        Me.Controls.Add(Me.shpQuery)
        Me.Controls.Add(Me.shpReset)
        Me.Controls.Add(Me.labExcelCnt)
        Me.Controls.Add(Me.shpExcel)
        Me.Controls.Add(Me.shpPassword)
        Me.Controls.Add(Me.shpServer)
        Me.Controls.Add(Me.btnTryAgain)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgLegend)
        Me.Controls.Add(Me.lblLocateServer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPerformQuery"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "NORRIRA: Perform Query and Get Results"
        CType(Me.shpResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shpQuery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shpReset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shpExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shpPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shpServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLegend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLocateServer As System.Windows.Forms.Label
    Friend WithEvents imgLegend As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnTryAgain As System.Windows.Forms.Button
    Friend WithEvents labExcelCnt As System.Windows.Forms.Label
    Friend WithEvents shpServer As System.Windows.Forms.PictureBox
    Friend WithEvents shpPassword As System.Windows.Forms.PictureBox
    Friend WithEvents shpExcel As System.Windows.Forms.PictureBox
    Friend WithEvents shpReset As System.Windows.Forms.PictureBox
    Friend WithEvents shpQuery As System.Windows.Forms.PictureBox
    Friend WithEvents shpResults As System.Windows.Forms.PictureBox
    Friend WithEvents labResultsCnt As System.Windows.Forms.Label
    Friend WithEvents lblQueuedReport As Label
    Friend WithEvents lblVersion As Label
End Class
