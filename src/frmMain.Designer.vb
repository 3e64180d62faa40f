<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.txtInput = New System.Windows.Forms.TextBox
        Me.btnSend = New System.Windows.Forms.Button
        Me.btnTag = New System.Windows.Forms.Button
        Me.btnStartMessenger = New System.Windows.Forms.Button
        Me.btnStopMessenger = New System.Windows.Forms.Button
        Me.txtName = New System.Windows.Forms.TextBox
        Me.chkClear = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'txtInput
        '
        Me.txtInput.Location = New System.Drawing.Point(12, 40)
        Me.txtInput.Name = "txtInput"
        Me.txtInput.Size = New System.Drawing.Size(100, 20)
        Me.txtInput.TabIndex = 1
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(118, 41)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 2
        Me.btnSend.TabStop = False
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'btnTag
        '
        Me.btnTag.Location = New System.Drawing.Point(199, 41)
        Me.btnTag.Name = "btnTag"
        Me.btnTag.Size = New System.Drawing.Size(75, 23)
        Me.btnTag.TabIndex = 2
        Me.btnTag.TabStop = False
        Me.btnTag.Text = "Tag"
        Me.btnTag.UseVisualStyleBackColor = True
        '
        'btnStartMessenger
        '
        Me.btnStartMessenger.Location = New System.Drawing.Point(118, 12)
        Me.btnStartMessenger.Name = "btnStartMessenger"
        Me.btnStartMessenger.Size = New System.Drawing.Size(75, 23)
        Me.btnStartMessenger.TabIndex = 3
        Me.btnStartMessenger.TabStop = False
        Me.btnStartMessenger.Text = "Start"
        Me.btnStartMessenger.UseVisualStyleBackColor = True
        '
        'btnStopMessenger
        '
        Me.btnStopMessenger.Location = New System.Drawing.Point(199, 12)
        Me.btnStopMessenger.Name = "btnStopMessenger"
        Me.btnStopMessenger.Size = New System.Drawing.Size(75, 23)
        Me.btnStopMessenger.TabIndex = 4
        Me.btnStopMessenger.TabStop = False
        Me.btnStopMessenger.Text = "Stop"
        Me.btnStopMessenger.UseVisualStyleBackColor = True
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(12, 11)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(100, 20)
        Me.txtName.TabIndex = 0
        Me.txtName.Text = "*"
        '
        'chkClear
        '
        Me.chkClear.AutoSize = True
        Me.chkClear.Checked = True
        Me.chkClear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkClear.Location = New System.Drawing.Point(12, 66)
        Me.chkClear.Name = "chkClear"
        Me.chkClear.Size = New System.Drawing.Size(50, 17)
        Me.chkClear.TabIndex = 6
        Me.chkClear.TabStop = False
        Me.chkClear.Text = "Clear"
        Me.chkClear.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnSend
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 89)
        Me.Controls.Add(Me.chkClear)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.btnStopMessenger)
        Me.Controls.Add(Me.btnStartMessenger)
        Me.Controls.Add(Me.btnTag)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.txtInput)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnTag As System.Windows.Forms.Button
    Friend WithEvents btnStartMessenger As System.Windows.Forms.Button
    Friend WithEvents btnStopMessenger As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkClear As System.Windows.Forms.CheckBox

End Class
