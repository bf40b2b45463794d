<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CRVDailyReport = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnStock = New System.Windows.Forms.Button
        Me.btnOffers = New System.Windows.Forms.Button
        Me.btnApplications = New System.Windows.Forms.Button
        Me.btnProducts = New System.Windows.Forms.Button
        Me.btnHistory = New System.Windows.Forms.Button
        Me.radPeriod = New System.Windows.Forms.RadioButton
        Me.radMonthly = New System.Windows.Forms.RadioButton
        Me.radWeekly = New System.Windows.Forms.RadioButton
        Me.radDaily = New System.Windows.Forms.RadioButton
        Me.dttEnd = New System.Windows.Forms.DateTimePicker
        Me.dttStart = New System.Windows.Forms.DateTimePicker
        Me.btnFinancial = New System.Windows.Forms.Button
        Me.btnInformative = New System.Windows.Forms.Button
        Me.btnPersonalLog = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CRVDailyReport
        '
        Me.CRVDailyReport.ActiveViewIndex = -1
        Me.CRVDailyReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRVDailyReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRVDailyReport.Location = New System.Drawing.Point(0, 183)
        Me.CRVDailyReport.Name = "CRVDailyReport"
        Me.CRVDailyReport.SelectionFormula = ""
        Me.CRVDailyReport.Size = New System.Drawing.Size(1029, 457)
        Me.CRVDailyReport.TabIndex = 0
        Me.CRVDailyReport.ViewTimeSelectionFormula = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnPersonalLog)
        Me.Panel1.Controls.Add(Me.btnStock)
        Me.Panel1.Controls.Add(Me.btnOffers)
        Me.Panel1.Controls.Add(Me.btnApplications)
        Me.Panel1.Controls.Add(Me.btnProducts)
        Me.Panel1.Controls.Add(Me.btnHistory)
        Me.Panel1.Controls.Add(Me.radPeriod)
        Me.Panel1.Controls.Add(Me.radMonthly)
        Me.Panel1.Controls.Add(Me.radWeekly)
        Me.Panel1.Controls.Add(Me.radDaily)
        Me.Panel1.Controls.Add(Me.dttEnd)
        Me.Panel1.Controls.Add(Me.dttStart)
        Me.Panel1.Controls.Add(Me.btnFinancial)
        Me.Panel1.Controls.Add(Me.btnInformative)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1029, 183)
        Me.Panel1.TabIndex = 1
        '
        'btnStock
        '
        Me.btnStock.Location = New System.Drawing.Point(93, 154)
        Me.btnStock.Name = "btnStock"
        Me.btnStock.Size = New System.Drawing.Size(75, 23)
        Me.btnStock.TabIndex = 6
        Me.btnStock.Text = "Stock"
        Me.btnStock.UseVisualStyleBackColor = True
        '
        'btnOffers
        '
        Me.btnOffers.Location = New System.Drawing.Point(12, 153)
        Me.btnOffers.Name = "btnOffers"
        Me.btnOffers.Size = New System.Drawing.Size(75, 23)
        Me.btnOffers.TabIndex = 6
        Me.btnOffers.Text = "Offers"
        Me.btnOffers.UseVisualStyleBackColor = True
        '
        'btnApplications
        '
        Me.btnApplications.Location = New System.Drawing.Point(12, 124)
        Me.btnApplications.Name = "btnApplications"
        Me.btnApplications.Size = New System.Drawing.Size(75, 23)
        Me.btnApplications.TabIndex = 5
        Me.btnApplications.Text = "Applications"
        Me.btnApplications.UseVisualStyleBackColor = True
        '
        'btnProducts
        '
        Me.btnProducts.Location = New System.Drawing.Point(12, 95)
        Me.btnProducts.Name = "btnProducts"
        Me.btnProducts.Size = New System.Drawing.Size(75, 23)
        Me.btnProducts.TabIndex = 4
        Me.btnProducts.Text = "Products"
        Me.btnProducts.UseVisualStyleBackColor = True
        '
        'btnHistory
        '
        Me.btnHistory.Location = New System.Drawing.Point(12, 66)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(75, 23)
        Me.btnHistory.TabIndex = 3
        Me.btnHistory.Text = "History"
        Me.btnHistory.UseVisualStyleBackColor = True
        '
        'radPeriod
        '
        Me.radPeriod.AutoSize = True
        Me.radPeriod.Location = New System.Drawing.Point(448, 45)
        Me.radPeriod.Name = "radPeriod"
        Me.radPeriod.Size = New System.Drawing.Size(55, 17)
        Me.radPeriod.TabIndex = 2
        Me.radPeriod.Tag = "4"
        Me.radPeriod.Text = "Period"
        Me.radPeriod.UseVisualStyleBackColor = True
        '
        'radMonthly
        '
        Me.radMonthly.AutoSize = True
        Me.radMonthly.Location = New System.Drawing.Point(380, 45)
        Me.radMonthly.Name = "radMonthly"
        Me.radMonthly.Size = New System.Drawing.Size(62, 17)
        Me.radMonthly.TabIndex = 2
        Me.radMonthly.Tag = "3"
        Me.radMonthly.Text = "Monthly"
        Me.radMonthly.UseVisualStyleBackColor = True
        '
        'radWeekly
        '
        Me.radWeekly.AutoSize = True
        Me.radWeekly.Location = New System.Drawing.Point(448, 18)
        Me.radWeekly.Name = "radWeekly"
        Me.radWeekly.Size = New System.Drawing.Size(61, 17)
        Me.radWeekly.TabIndex = 2
        Me.radWeekly.Tag = "2"
        Me.radWeekly.Text = "Weekly"
        Me.radWeekly.UseVisualStyleBackColor = True
        '
        'radDaily
        '
        Me.radDaily.AutoSize = True
        Me.radDaily.Checked = True
        Me.radDaily.Location = New System.Drawing.Point(380, 17)
        Me.radDaily.Name = "radDaily"
        Me.radDaily.Size = New System.Drawing.Size(48, 17)
        Me.radDaily.TabIndex = 2
        Me.radDaily.TabStop = True
        Me.radDaily.Tag = "1"
        Me.radDaily.Text = "Daily"
        Me.radDaily.UseVisualStyleBackColor = True
        '
        'dttEnd
        '
        Me.dttEnd.CustomFormat = "dd-MM-yyyy  HH:mm"
        Me.dttEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dttEnd.Location = New System.Drawing.Point(124, 42)
        Me.dttEnd.Name = "dttEnd"
        Me.dttEnd.Size = New System.Drawing.Size(200, 20)
        Me.dttEnd.TabIndex = 1
        '
        'dttStart
        '
        Me.dttStart.CustomFormat = "dd-MM-yyyy  HH:mm"
        Me.dttStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dttStart.Location = New System.Drawing.Point(124, 15)
        Me.dttStart.Name = "dttStart"
        Me.dttStart.Size = New System.Drawing.Size(200, 20)
        Me.dttStart.TabIndex = 1
        '
        'btnFinancial
        '
        Me.btnFinancial.Location = New System.Drawing.Point(12, 39)
        Me.btnFinancial.Name = "btnFinancial"
        Me.btnFinancial.Size = New System.Drawing.Size(75, 23)
        Me.btnFinancial.TabIndex = 0
        Me.btnFinancial.Text = "Financial"
        Me.btnFinancial.UseVisualStyleBackColor = True
        '
        'btnInformative
        '
        Me.btnInformative.Location = New System.Drawing.Point(12, 12)
        Me.btnInformative.Name = "btnInformative"
        Me.btnInformative.Size = New System.Drawing.Size(75, 23)
        Me.btnInformative.TabIndex = 0
        Me.btnInformative.Text = "Informative"
        Me.btnInformative.UseVisualStyleBackColor = True
        '
        'btnPersonalLog
        '
        Me.btnPersonalLog.Location = New System.Drawing.Point(216, 153)
        Me.btnPersonalLog.Name = "btnPersonalLog"
        Me.btnPersonalLog.Size = New System.Drawing.Size(75, 23)
        Me.btnPersonalLog.TabIndex = 7
        Me.btnPersonalLog.Text = "Personal Log"
        Me.btnPersonalLog.UseVisualStyleBackColor = True
        '
        'TestForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1029, 640)
        Me.Controls.Add(Me.CRVDailyReport)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "TestForm"
        Me.Text = "Form7"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CRVDailyReport As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnInformative As System.Windows.Forms.Button
    Friend WithEvents btnFinancial As System.Windows.Forms.Button
    Friend WithEvents dttStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dttEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents radMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents radWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents radDaily As System.Windows.Forms.RadioButton
    Friend WithEvents radPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents btnHistory As System.Windows.Forms.Button
    Friend WithEvents btnProducts As System.Windows.Forms.Button
    Friend WithEvents btnOffers As System.Windows.Forms.Button
    Friend WithEvents btnApplications As System.Windows.Forms.Button
    Friend WithEvents btnStock As System.Windows.Forms.Button
    Friend WithEvents btnPersonalLog As System.Windows.Forms.Button
End Class
