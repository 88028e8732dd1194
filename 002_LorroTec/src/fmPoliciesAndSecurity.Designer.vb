<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fmPoliciesAndSecurity
    Inherits System.Windows.Forms.Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnViewAddendum = New System.Windows.Forms.Button()
        Me.btnPrivacyPolicy = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.btnPrivacyNotice = New System.Windows.Forms.Button()
        Me.btnTermsAndConditions = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnViewAddendum
        '
        Me.btnViewAddendum.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnViewAddendum.BackColor = System.Drawing.Color.Azure
        Me.btnViewAddendum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewAddendum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewAddendum.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewAddendum.Location = New System.Drawing.Point(27, 61)
        Me.btnViewAddendum.Name = "btnViewAddendum"
        Me.btnViewAddendum.Size = New System.Drawing.Size(534, 23)
        Me.btnViewAddendum.TabIndex = 15
        Me.btnViewAddendum.Text = "View the MTA GDPR compliant Processing Addendum to the MTA Terms and Conditions"
        Me.btnViewAddendum.UseVisualStyleBackColor = False
        '
        'btnPrivacyPolicy
        '
        Me.btnPrivacyPolicy.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPrivacyPolicy.BackColor = System.Drawing.Color.Azure
        Me.btnPrivacyPolicy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrivacyPolicy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrivacyPolicy.Location = New System.Drawing.Point(27, 101)
        Me.btnPrivacyPolicy.Name = "btnPrivacyPolicy"
        Me.btnPrivacyPolicy.Size = New System.Drawing.Size(534, 23)
        Me.btnPrivacyPolicy.TabIndex = 14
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
        Me.btnContinue.Location = New System.Drawing.Point(183, 181)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(222, 23)
        Me.btnContinue.TabIndex = 13
        Me.btnContinue.Text = "Close this window"
        Me.btnContinue.UseVisualStyleBackColor = False
        '
        'btnPrivacyNotice
        '
        Me.btnPrivacyNotice.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPrivacyNotice.BackColor = System.Drawing.Color.Azure
        Me.btnPrivacyNotice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrivacyNotice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrivacyNotice.Location = New System.Drawing.Point(27, 141)
        Me.btnPrivacyNotice.Name = "btnPrivacyNotice"
        Me.btnPrivacyNotice.Size = New System.Drawing.Size(534, 23)
        Me.btnPrivacyNotice.TabIndex = 16
        Me.btnPrivacyNotice.Text = "View the MTA GDPR compliant Privacy Notice"
        Me.btnPrivacyNotice.UseVisualStyleBackColor = False
        '
        'btnTermsAndConditions
        '
        Me.btnTermsAndConditions.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnTermsAndConditions.BackColor = System.Drawing.Color.Azure
        Me.btnTermsAndConditions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTermsAndConditions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTermsAndConditions.Location = New System.Drawing.Point(27, 21)
        Me.btnTermsAndConditions.Name = "btnTermsAndConditions"
        Me.btnTermsAndConditions.Size = New System.Drawing.Size(534, 23)
        Me.btnTermsAndConditions.TabIndex = 17
        Me.btnTermsAndConditions.Text = "View the MTA Terms and Conditions"
        Me.btnTermsAndConditions.UseVisualStyleBackColor = False
        '
        'fmPoliciesAndSecurity
        '
        Me.AcceptButton = Me.btnContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 226)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnTermsAndConditions)
        Me.Controls.Add(Me.btnPrivacyNotice)
        Me.Controls.Add(Me.btnViewAddendum)
        Me.Controls.Add(Me.btnPrivacyPolicy)
        Me.Controls.Add(Me.btnContinue)
        Me.Name = "fmPoliciesAndSecurity"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MTA Policies and Security"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnViewAddendum As System.Windows.Forms.Button
    Friend WithEvents btnPrivacyPolicy As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents btnPrivacyNotice As Button
    Friend WithEvents btnTermsAndConditions As Button
End Class
