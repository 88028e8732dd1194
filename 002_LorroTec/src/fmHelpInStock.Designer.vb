<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmHelpInStock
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmHelpInStock))
    Me.Label3 = New System.Windows.Forms.Label()
    Me.btnFinished = New System.Windows.Forms.Button()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Maroon
    Me.Label3.Location = New System.Drawing.Point(6, 12)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(501, 22)
    Me.Label3.TabIndex = 37
    Me.Label3.Text = "There are a number of columns that you can choose to display or hide.  These are:" & _
    "-"
    '
    'btnFinished
    '
    Me.btnFinished.BackColor = System.Drawing.Color.Green
    Me.btnFinished.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnFinished.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
    Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnFinished.ForeColor = System.Drawing.SystemColors.HighlightText
    Me.btnFinished.Location = New System.Drawing.Point(205, 406)
    Me.btnFinished.Name = "btnFinished"
    Me.btnFinished.Size = New System.Drawing.Size(99, 33)
    Me.btnFinished.TabIndex = 36
    Me.btnFinished.Text = "OK - Got it !"
    Me.ToolTip1.SetToolTip(Me.btnFinished, "Close this window.")
    Me.btnFinished.UseVisualStyleBackColor = False
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Maroon
    Me.Label1.Location = New System.Drawing.Point(127, 39)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(341, 22)
    Me.Label1.TabIndex = 38
    Me.Label1.Text = "    1    Retail Price"
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Maroon
    Me.Label2.Location = New System.Drawing.Point(127, 58)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(341, 22)
    Me.Label2.TabIndex = 39
    Me.Label2.Text = "    2    Trade Price"
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.Maroon
    Me.Label4.Location = New System.Drawing.Point(127, 78)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(341, 22)
    Me.Label4.TabIndex = 40
    Me.Label4.Text = "    3    SIV"
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.Maroon
    Me.Label5.Location = New System.Drawing.Point(127, 97)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(341, 22)
    Me.Label5.TabIndex = 41
    Me.Label5.Text = "    4    Make"
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.Color.Maroon
    Me.Label6.Location = New System.Drawing.Point(127, 117)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(341, 22)
    Me.Label6.TabIndex = 42
    Me.Label6.Text = "    5    Buyer/Location"
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.Maroon
    Me.Label7.Location = New System.Drawing.Point(127, 138)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(341, 22)
    Me.Label7.TabIndex = 43
    Me.Label7.Text = "    6    MoT Expiry Dates"
    '
    'Label8
    '
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ForeColor = System.Drawing.Color.Maroon
    Me.Label8.Location = New System.Drawing.Point(127, 158)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(341, 22)
    Me.Label8.TabIndex = 44
    Me.Label8.Text = "    7    Days in Stock"
    '
    'Label9
    '
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.ForeColor = System.Drawing.Color.Maroon
    Me.Label9.Location = New System.Drawing.Point(127, 178)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(341, 22)
    Me.Label9.TabIndex = 45
    Me.Label9.Text = "    8    Costs"
    '
    'Label10
    '
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.ForeColor = System.Drawing.Color.Maroon
    Me.Label10.Location = New System.Drawing.Point(6, 207)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(501, 22)
    Me.Label10.TabIndex = 46
    Me.Label10.Text = "In order to make a selection, RIGHT click on any column header to see the options" & _
    "."
    '
    'Label11
    '
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.ForeColor = System.Drawing.Color.Maroon
    Me.Label11.Location = New System.Drawing.Point(6, 231)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(501, 52)
    Me.Label11.TabIndex = 47
    Me.Label11.Text = "LEFT click on any colum in order to select the column you want to be sorted.  You" & _
    " can left click again on the same column to change the sort order, e.g., Ascendin" & _
    "g or Decending."
    '
    'Label12
    '
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.Color.Maroon
    Me.Label12.Location = New System.Drawing.Point(6, 288)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(501, 52)
    Me.Label12.TabIndex = 48
    Me.Label12.Text = resources.GetString("Label12.Text")
    '
    'Label13
    '
    Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.ForeColor = System.Drawing.Color.Maroon
    Me.Label13.Location = New System.Drawing.Point(6, 345)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(501, 52)
    Me.Label13.TabIndex = 49
    Me.Label13.Text = "An example of the usefulness of this feature is that if you sort by the Days in St" & _
    "ock column and Descending order, you can instantly see the cars that have been in" & _
    " stock the longest."
    '
    'fmHelpInStock
    '
    Me.AcceptButton = Me.btnFinished
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(509, 463)
    Me.ControlBox = False
    Me.Controls.Add(Me.Label13)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.btnFinished)
    Me.Name = "fmHelpInStock"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Advice re In Stock display."
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents btnFinished As System.Windows.Forms.Button
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
