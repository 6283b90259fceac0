<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTest))
        Me.gbxExpression = New System.Windows.Forms.GroupBox
        Me.optValueOnly = New System.Windows.Forms.RadioButton
        Me.optOuterXml = New System.Windows.Forms.RadioButton
        Me.optInnerXml = New System.Windows.Forms.RadioButton
        Me.btnTest = New System.Windows.Forms.Button
        Me.txtTestExpression = New System.Windows.Forms.TextBox
        Me.rtbResults = New System.Windows.Forms.RichTextBox
        Me.gbxResults = New System.Windows.Forms.GroupBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.gbxExpression.SuspendLayout()
        Me.gbxResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxExpression
        '
        Me.gbxExpression.Controls.Add(Me.optValueOnly)
        Me.gbxExpression.Controls.Add(Me.optOuterXml)
        Me.gbxExpression.Controls.Add(Me.optInnerXml)
        Me.gbxExpression.Controls.Add(Me.btnTest)
        Me.gbxExpression.Controls.Add(Me.txtTestExpression)
        Me.gbxExpression.Location = New System.Drawing.Point(6, 12)
        Me.gbxExpression.Name = "gbxExpression"
        Me.gbxExpression.Size = New System.Drawing.Size(501, 100)
        Me.gbxExpression.TabIndex = 3
        Me.gbxExpression.TabStop = False
        Me.gbxExpression.Text = "Expression"
        '
        'optValueOnly
        '
        Me.optValueOnly.AutoSize = True
        Me.optValueOnly.Location = New System.Drawing.Point(183, 61)
        Me.optValueOnly.Name = "optValueOnly"
        Me.optValueOnly.Size = New System.Drawing.Size(76, 17)
        Me.optValueOnly.TabIndex = 4
        Me.optValueOnly.Text = "Value Only"
        Me.optValueOnly.UseVisualStyleBackColor = True
        '
        'optOuterXml
        '
        Me.optOuterXml.AutoSize = True
        Me.optOuterXml.Location = New System.Drawing.Point(101, 61)
        Me.optOuterXml.Name = "optOuterXml"
        Me.optOuterXml.Size = New System.Drawing.Size(76, 17)
        Me.optOuterXml.TabIndex = 3
        Me.optOuterXml.Text = "Outer XML"
        Me.optOuterXml.UseVisualStyleBackColor = True
        '
        'optInnerXml
        '
        Me.optInnerXml.AutoSize = True
        Me.optInnerXml.Checked = True
        Me.optInnerXml.Location = New System.Drawing.Point(20, 61)
        Me.optInnerXml.Name = "optInnerXml"
        Me.optInnerXml.Size = New System.Drawing.Size(74, 17)
        Me.optInnerXml.TabIndex = 2
        Me.optInnerXml.TabStop = True
        Me.optInnerXml.Text = "Inner XML"
        Me.optInnerXml.UseVisualStyleBackColor = True
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(412, 58)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(75, 23)
        Me.btnTest.TabIndex = 1
        Me.btnTest.Text = "&Test"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'txtTestExpression
        '
        Me.txtTestExpression.Location = New System.Drawing.Point(20, 30)
        Me.txtTestExpression.Name = "txtTestExpression"
        Me.txtTestExpression.Size = New System.Drawing.Size(467, 20)
        Me.txtTestExpression.TabIndex = 0
        '
        'rtbResults
        '
        Me.rtbResults.Location = New System.Drawing.Point(20, 20)
        Me.rtbResults.Name = "rtbResults"
        Me.rtbResults.Size = New System.Drawing.Size(467, 188)
        Me.rtbResults.TabIndex = 0
        Me.rtbResults.Text = ""
        '
        'gbxResults
        '
        Me.gbxResults.Controls.Add(Me.rtbResults)
        Me.gbxResults.Location = New System.Drawing.Point(6, 119)
        Me.gbxResults.Name = "gbxResults"
        Me.gbxResults.Size = New System.Drawing.Size(501, 224)
        Me.gbxResults.TabIndex = 4
        Me.gbxResults.TabStop = False
        Me.gbxResults.Text = "Results"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(418, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(517, 385)
        Me.Controls.Add(Me.gbxExpression)
        Me.Controls.Add(Me.gbxResults)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTest"
        Me.Text = "Test Bed"
        Me.gbxExpression.ResumeLayout(False)
        Me.gbxExpression.PerformLayout()
        Me.gbxResults.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents gbxExpression As System.Windows.Forms.GroupBox
    Private WithEvents optValueOnly As System.Windows.Forms.RadioButton
    Private WithEvents optOuterXml As System.Windows.Forms.RadioButton
    Private WithEvents optInnerXml As System.Windows.Forms.RadioButton
    Private WithEvents btnTest As System.Windows.Forms.Button
    Private WithEvents txtTestExpression As System.Windows.Forms.TextBox
    Private WithEvents rtbResults As System.Windows.Forms.RichTextBox
    Private WithEvents gbxResults As System.Windows.Forms.GroupBox
    Private WithEvents btnClose As System.Windows.Forms.Button
End Class
