<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmGDPR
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
        Me.btnViewAddendum = New System.Windows.Forms.Button()
        Me.btnPrivacyPolicy = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnViewAddendum
        '
        Me.btnViewAddendum.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnViewAddendum.BackColor = System.Drawing.Color.Azure
        Me.btnViewAddendum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewAddendum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewAddendum.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewAddendum.Location = New System.Drawing.Point(27, 72)
        Me.btnViewAddendum.Name = "btnViewAddendum"
        Me.btnViewAddendum.Size = New System.Drawing.Size(534, 23)
        Me.btnViewAddendum.TabIndex = 12
        Me.btnViewAddendum.Text = "View the MTA GDPR complaint Processing Addendum"
        Me.btnViewAddendum.UseVisualStyleBackColor = False
        '
        'btnPrivacyPolicy
        '
        Me.btnPrivacyPolicy.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPrivacyPolicy.BackColor = System.Drawing.Color.Azure
        Me.btnPrivacyPolicy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrivacyPolicy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrivacyPolicy.Location = New System.Drawing.Point(27, 25)
        Me.btnPrivacyPolicy.Name = "btnPrivacyPolicy"
        Me.btnPrivacyPolicy.Size = New System.Drawing.Size(534, 23)
        Me.btnPrivacyPolicy.TabIndex = 11
        Me.btnPrivacyPolicy.Text = "View the MTA GDPR compliant Privacy Policy"
        Me.btnPrivacyPolicy.UseVisualStyleBackColor = False
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnContinue.BackColor = System.Drawing.Color.Green
        Me.btnContinue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnContinue.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnContinue.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnContinue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinue.ForeColor = System.Drawing.Color.White
        Me.btnContinue.Location = New System.Drawing.Point(27, 118)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(534, 23)
        Me.btnContinue.TabIndex = 10
        Me.btnContinue.Text = "Click here to accept the GDPR Privacy Policy and Processing Addendum and continue" &
    "."
        Me.btnContinue.UseVisualStyleBackColor = False
        '
        'fmGDPR
        '
        Me.AcceptButton = Me.btnContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 172)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnViewAddendum)
        Me.Controls.Add(Me.btnPrivacyPolicy)
        Me.Controls.Add(Me.btnContinue)
        Me.Name = "fmGDPR"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Some GDPR information you can view..."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnViewAddendum As Button
    Friend WithEvents btnPrivacyPolicy As Button
    Friend WithEvents btnContinue As Button
End Class
