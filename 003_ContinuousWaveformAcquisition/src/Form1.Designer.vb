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
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
    Me.vDataList = New System.Windows.Forms.ListView
    Me.DGraph1 = New AxDBGRAPHLib.AxDGraph
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.btn_Setting = New System.Windows.Forms.Button
    Me.btn_Start = New System.Windows.Forms.Button
    Me.btn_Stop = New System.Windows.Forms.Button
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.DaqPilotEngine1 = New adlink.daqpilot.engine.v1.DAQPilotEngine(Me.components)
    CType(Me.DGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    CType(Me.DaqPilotEngine1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'vDataList
    '
    Me.vDataList.Location = New System.Drawing.Point(20, 21)
    Me.vDataList.Name = "vDataList"
    Me.vDataList.Size = New System.Drawing.Size(303, 105)
    Me.vDataList.TabIndex = 0
    Me.vDataList.UseCompatibleStateImageBehavior = False
    Me.vDataList.View = System.Windows.Forms.View.Details
    '
    'DGraph1
    '
    Me.DGraph1.Enabled = True
    Me.DGraph1.Location = New System.Drawing.Point(30, 55)
    Me.DGraph1.Name = "DGraph1"
    Me.DGraph1.OcxState = CType(resources.GetObject("DGraph1.OcxState"), System.Windows.Forms.AxHost.State)
    Me.DGraph1.Size = New System.Drawing.Size(343, 168)
    Me.DGraph1.TabIndex = 1
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.vDataList)
    Me.GroupBox1.Location = New System.Drawing.Point(30, 229)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(343, 145)
    Me.GroupBox1.TabIndex = 2
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "The first ten values"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(28, 18)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(336, 24)
    Me.Label1.TabIndex = 3
    Me.Label1.Text = "Perform a continuous waveform acquisition operation according to the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "setting of the DAQPilotEngine componen" & _
        "t."
    '
    'btn_Setting
    '
    Me.btn_Setting.Location = New System.Drawing.Point(30, 380)
    Me.btn_Setting.Name = "btn_Setting"
    Me.btn_Setting.Size = New System.Drawing.Size(75, 23)
    Me.btn_Setting.TabIndex = 4
    Me.btn_Setting.Text = "Setting"
    Me.btn_Setting.UseVisualStyleBackColor = True
    '
    'btn_Start
    '
    Me.btn_Start.Location = New System.Drawing.Point(154, 380)
    Me.btn_Start.Name = "btn_Start"
    Me.btn_Start.Size = New System.Drawing.Size(75, 23)
    Me.btn_Start.TabIndex = 5
    Me.btn_Start.Text = "Start"
    Me.btn_Start.UseVisualStyleBackColor = True
    '
    'btn_Stop
    '
    Me.btn_Stop.Location = New System.Drawing.Point(298, 380)
    Me.btn_Stop.Name = "btn_Stop"
    Me.btn_Stop.Size = New System.Drawing.Size(75, 23)
    Me.btn_Stop.TabIndex = 6
    Me.btn_Stop.Text = "Stop"
    Me.btn_Stop.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.Label2)
    Me.GroupBox2.Location = New System.Drawing.Point(30, 420)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(343, 58)
    Me.GroupBox2.TabIndex = 7
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Note"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(6, 18)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(327, 24)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = "To change the setting of the data acquisition operation, you can click " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the Setting button to lanuch the DAQPilot w" & _
        "izard."
    '
    'DaqPilotEngine1
    '
    Me.DaqPilotEngine1.DAQPilotWizard = CType(resources.GetObject("DaqPilotEngine1.DAQPilotWizard"), adlink.daqpilot.engine.v1.DAQPilotWizardProperty)
    '
    'Form1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(396, 490)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.btn_Stop)
    Me.Controls.Add(Me.btn_Start)
    Me.Controls.Add(Me.btn_Setting)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.DGraph1)
    Me.Name = "Form1"
    Me.Text = "AI Continuous sample"
    CType(Me.DGraph1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    CType(Me.DaqPilotEngine1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
    Friend WithEvents vDataList As System.Windows.Forms.ListView
    Friend WithEvents DGraph1 As AxDBGRAPHLib.AxDGraph
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Setting As System.Windows.Forms.Button
    Friend WithEvents btn_Start As System.Windows.Forms.Button
    Friend WithEvents btn_Stop As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DaqPilotEngine1 As adlink.daqpilot.engine.v1.DAQPilotEngine
End Class
