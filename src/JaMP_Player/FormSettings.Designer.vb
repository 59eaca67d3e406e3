Namespace JaMP_Player
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSettings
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
        Me.CheckBox_EnableMouseControl = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox_MinDistanceFromSide = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox_TapTimeInterval = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox_SearchCriteria = New System.Windows.Forms.TextBox
        Me.CheckBox_RestrictFileTypes = New System.Windows.Forms.CheckBox
        Me.buttonDefaults = New System.Windows.Forms.Button
        Me.buttonOK = New System.Windows.Forms.Button
        Me.buttonCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CheckBox_EnableMouseControl
        '
        Me.CheckBox_EnableMouseControl.AutoSize = True
        Me.CheckBox_EnableMouseControl.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox_EnableMouseControl.Name = "CheckBox_EnableMouseControl"
        Me.CheckBox_EnableMouseControl.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox_EnableMouseControl.TabIndex = 0
        Me.CheckBox_EnableMouseControl.Text = "Enable mouse control"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Distance from the side (pixels):"
        '
        'TextBox_MinDistanceFromSide
        '
        Me.TextBox_MinDistanceFromSide.Location = New System.Drawing.Point(192, 35)
        Me.TextBox_MinDistanceFromSide.Name = "TextBox_MinDistanceFromSide"
        Me.TextBox_MinDistanceFromSide.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_MinDistanceFromSide.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Tap interval (milliseconds):"
        '
        'TextBox_TapTimeInterval
        '
        Me.TextBox_TapTimeInterval.Location = New System.Drawing.Point(192, 61)
        Me.TextBox_TapTimeInterval.Name = "TextBox_TapTimeInterval"
        Me.TextBox_TapTimeInterval.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_TapTimeInterval.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "File types to search for (mp3;ogg):"
        '
        'TextBox_SearchCriteria
        '
        Me.TextBox_SearchCriteria.Location = New System.Drawing.Point(192, 87)
        Me.TextBox_SearchCriteria.Name = "TextBox_SearchCriteria"
        Me.TextBox_SearchCriteria.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_SearchCriteria.TabIndex = 6
        '
        'CheckBox_RestrictFileTypes
        '
        Me.CheckBox_RestrictFileTypes.AutoSize = True
        Me.CheckBox_RestrictFileTypes.Location = New System.Drawing.Point(12, 113)
        Me.CheckBox_RestrictFileTypes.Name = "CheckBox_RestrictFileTypes"
        Me.CheckBox_RestrictFileTypes.Size = New System.Drawing.Size(150, 17)
        Me.CheckBox_RestrictFileTypes.TabIndex = 7
        Me.CheckBox_RestrictFileTypes.Text = "Add only these file types"
        '
        'buttonDefaults
        '
        Me.buttonDefaults.Location = New System.Drawing.Point(12, 140)
        Me.buttonDefaults.Name = "buttonDefaults"
        Me.buttonDefaults.Size = New System.Drawing.Size(75, 26)
        Me.buttonDefaults.TabIndex = 8
        Me.buttonDefaults.Text = "Defaults"
        '
        'buttonOK
        '
        Me.buttonOK.Location = New System.Drawing.Point(116, 140)
        Me.buttonOK.Name = "buttonOK"
        Me.buttonOK.Size = New System.Drawing.Size(75, 26)
        Me.buttonOK.TabIndex = 9
        Me.buttonOK.Text = "OK"
        '
        'buttonCancel
        '
        Me.buttonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonCancel.Location = New System.Drawing.Point(197, 140)
        Me.buttonCancel.Name = "buttonCancel"
        Me.buttonCancel.Size = New System.Drawing.Size(75, 26)
        Me.buttonCancel.TabIndex = 10
        Me.buttonCancel.Text = "Cancel"
        '
        'FormSettings
        '
        Me.AcceptButton = Me.buttonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buttonCancel
        Me.ClientSize = New System.Drawing.Size(284, 178)
        Me.Controls.Add(Me.CheckBox_EnableMouseControl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_MinDistanceFromSide)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_TapTimeInterval)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox_SearchCriteria)
        Me.Controls.Add(Me.CheckBox_RestrictFileTypes)
        Me.Controls.Add(Me.buttonDefaults)
        Me.Controls.Add(Me.buttonOK)
        Me.Controls.Add(Me.buttonCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox_EnableMouseControl As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MinDistanceFromSide As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_TapTimeInterval As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_SearchCriteria As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_RestrictFileTypes As System.Windows.Forms.CheckBox
    Friend WithEvents buttonDefaults As System.Windows.Forms.Button
    Friend WithEvents buttonOK As System.Windows.Forms.Button
    Friend WithEvents buttonCancel As System.Windows.Forms.Button
End Class
End Namespace
