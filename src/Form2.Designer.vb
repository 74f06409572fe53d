<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.txtFN16 = New System.Windows.Forms.TextBox
    Me.txtFN17 = New System.Windows.Forms.TextBox
    Me.txtFN15 = New System.Windows.Forms.TextBox
    Me.txtFN14 = New System.Windows.Forms.TextBox
    Me.txtFN13 = New System.Windows.Forms.TextBox
    Me.txtFN12 = New System.Windows.Forms.TextBox
    Me.txtFN11 = New System.Windows.Forms.TextBox
    Me.txtFN10 = New System.Windows.Forms.TextBox
    Me.txtFN9 = New System.Windows.Forms.TextBox
    Me.txtFN8 = New System.Windows.Forms.TextBox
    Me.txtFN7 = New System.Windows.Forms.TextBox
    Me.txtFN6 = New System.Windows.Forms.TextBox
    Me.txtFN5 = New System.Windows.Forms.TextBox
    Me.txtFN4 = New System.Windows.Forms.TextBox
    Me.txtFN3 = New System.Windows.Forms.TextBox
    Me.txtFN2 = New System.Windows.Forms.TextBox
    Me.txtFN1 = New System.Windows.Forms.TextBox
    Me.txtFN30 = New System.Windows.Forms.TextBox
    Me.txtFN29 = New System.Windows.Forms.TextBox
    Me.txtFN28 = New System.Windows.Forms.TextBox
    Me.txtFN27 = New System.Windows.Forms.TextBox
    Me.txtFN26 = New System.Windows.Forms.TextBox
    Me.txtFN25 = New System.Windows.Forms.TextBox
    Me.txtFN24 = New System.Windows.Forms.TextBox
    Me.txtFN23 = New System.Windows.Forms.TextBox
    Me.txtFN22 = New System.Windows.Forms.TextBox
    Me.txtFN21 = New System.Windows.Forms.TextBox
    Me.txtFN20 = New System.Windows.Forms.TextBox
    Me.txtFN19 = New System.Windows.Forms.TextBox
    Me.txtFN18 = New System.Windows.Forms.TextBox
    Me.Panel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.AutoSize = True
    Me.Panel1.Controls.Add(Me.txtFN30)
    Me.Panel1.Controls.Add(Me.txtFN29)
    Me.Panel1.Controls.Add(Me.txtFN28)
    Me.Panel1.Controls.Add(Me.txtFN27)
    Me.Panel1.Controls.Add(Me.txtFN26)
    Me.Panel1.Controls.Add(Me.txtFN25)
    Me.Panel1.Controls.Add(Me.txtFN24)
    Me.Panel1.Controls.Add(Me.txtFN23)
    Me.Panel1.Controls.Add(Me.txtFN22)
    Me.Panel1.Controls.Add(Me.txtFN21)
    Me.Panel1.Controls.Add(Me.txtFN20)
    Me.Panel1.Controls.Add(Me.txtFN19)
    Me.Panel1.Controls.Add(Me.txtFN18)
    Me.Panel1.Controls.Add(Me.txtFN16)
    Me.Panel1.Controls.Add(Me.txtFN17)
    Me.Panel1.Controls.Add(Me.txtFN15)
    Me.Panel1.Controls.Add(Me.txtFN14)
    Me.Panel1.Controls.Add(Me.txtFN13)
    Me.Panel1.Controls.Add(Me.txtFN12)
    Me.Panel1.Controls.Add(Me.txtFN11)
    Me.Panel1.Controls.Add(Me.txtFN10)
    Me.Panel1.Controls.Add(Me.txtFN9)
    Me.Panel1.Controls.Add(Me.txtFN8)
    Me.Panel1.Controls.Add(Me.txtFN7)
    Me.Panel1.Controls.Add(Me.txtFN6)
    Me.Panel1.Controls.Add(Me.txtFN5)
    Me.Panel1.Controls.Add(Me.txtFN4)
    Me.Panel1.Controls.Add(Me.txtFN3)
    Me.Panel1.Controls.Add(Me.txtFN2)
    Me.Panel1.Controls.Add(Me.txtFN1)
    Me.Panel1.Location = New System.Drawing.Point(12, 12)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(772, 722)
    Me.Panel1.TabIndex = 0
    '
    'txtFN16
    '
    Me.txtFN16.Enabled = False
    Me.txtFN16.Location = New System.Drawing.Point(243, 362)
    Me.txtFN16.Name = "txtFN16"
    Me.txtFN16.Size = New System.Drawing.Size(158, 20)
    Me.txtFN16.TabIndex = 258
    '
    'txtFN17
    '
    Me.txtFN17.Enabled = False
    Me.txtFN17.Location = New System.Drawing.Point(243, 386)
    Me.txtFN17.Name = "txtFN17"
    Me.txtFN17.Size = New System.Drawing.Size(159, 20)
    Me.txtFN17.TabIndex = 257
    '
    'txtFN15
    '
    Me.txtFN15.Enabled = False
    Me.txtFN15.Location = New System.Drawing.Point(243, 340)
    Me.txtFN15.Name = "txtFN15"
    Me.txtFN15.Size = New System.Drawing.Size(158, 20)
    Me.txtFN15.TabIndex = 256
    '
    'txtFN14
    '
    Me.txtFN14.Enabled = False
    Me.txtFN14.Location = New System.Drawing.Point(242, 316)
    Me.txtFN14.Name = "txtFN14"
    Me.txtFN14.Size = New System.Drawing.Size(159, 20)
    Me.txtFN14.TabIndex = 255
    '
    'txtFN13
    '
    Me.txtFN13.Enabled = False
    Me.txtFN13.Location = New System.Drawing.Point(242, 294)
    Me.txtFN13.Name = "txtFN13"
    Me.txtFN13.Size = New System.Drawing.Size(159, 20)
    Me.txtFN13.TabIndex = 254
    '
    'txtFN12
    '
    Me.txtFN12.Enabled = False
    Me.txtFN12.Location = New System.Drawing.Point(242, 269)
    Me.txtFN12.Name = "txtFN12"
    Me.txtFN12.Size = New System.Drawing.Size(159, 20)
    Me.txtFN12.TabIndex = 253
    '
    'txtFN11
    '
    Me.txtFN11.Enabled = False
    Me.txtFN11.Location = New System.Drawing.Point(242, 246)
    Me.txtFN11.Name = "txtFN11"
    Me.txtFN11.Size = New System.Drawing.Size(159, 20)
    Me.txtFN11.TabIndex = 252
    '
    'txtFN10
    '
    Me.txtFN10.AcceptsReturn = True
    Me.txtFN10.Enabled = False
    Me.txtFN10.Location = New System.Drawing.Point(242, 221)
    Me.txtFN10.Name = "txtFN10"
    Me.txtFN10.Size = New System.Drawing.Size(159, 20)
    Me.txtFN10.TabIndex = 251
    '
    'txtFN9
    '
    Me.txtFN9.Enabled = False
    Me.txtFN9.Location = New System.Drawing.Point(242, 198)
    Me.txtFN9.Name = "txtFN9"
    Me.txtFN9.Size = New System.Drawing.Size(159, 20)
    Me.txtFN9.TabIndex = 250
    '
    'txtFN8
    '
    Me.txtFN8.Enabled = False
    Me.txtFN8.Location = New System.Drawing.Point(242, 173)
    Me.txtFN8.Name = "txtFN8"
    Me.txtFN8.Size = New System.Drawing.Size(159, 20)
    Me.txtFN8.TabIndex = 249
    '
    'txtFN7
    '
    Me.txtFN7.Enabled = False
    Me.txtFN7.Location = New System.Drawing.Point(242, 150)
    Me.txtFN7.Name = "txtFN7"
    Me.txtFN7.Size = New System.Drawing.Size(159, 20)
    Me.txtFN7.TabIndex = 248
    '
    'txtFN6
    '
    Me.txtFN6.Enabled = False
    Me.txtFN6.Location = New System.Drawing.Point(242, 126)
    Me.txtFN6.Name = "txtFN6"
    Me.txtFN6.Size = New System.Drawing.Size(159, 20)
    Me.txtFN6.TabIndex = 247
    '
    'txtFN5
    '
    Me.txtFN5.Enabled = False
    Me.txtFN5.Location = New System.Drawing.Point(242, 103)
    Me.txtFN5.Name = "txtFN5"
    Me.txtFN5.Size = New System.Drawing.Size(159, 20)
    Me.txtFN5.TabIndex = 246
    '
    'txtFN4
    '
    Me.txtFN4.Enabled = False
    Me.txtFN4.Location = New System.Drawing.Point(242, 78)
    Me.txtFN4.Name = "txtFN4"
    Me.txtFN4.Size = New System.Drawing.Size(159, 20)
    Me.txtFN4.TabIndex = 245
    '
    'txtFN3
    '
    Me.txtFN3.Enabled = False
    Me.txtFN3.Location = New System.Drawing.Point(242, 55)
    Me.txtFN3.Name = "txtFN3"
    Me.txtFN3.Size = New System.Drawing.Size(159, 20)
    Me.txtFN3.TabIndex = 244
    '
    'txtFN2
    '
    Me.txtFN2.Enabled = False
    Me.txtFN2.Location = New System.Drawing.Point(242, 29)
    Me.txtFN2.Name = "txtFN2"
    Me.txtFN2.Size = New System.Drawing.Size(159, 20)
    Me.txtFN2.TabIndex = 243
    '
    'txtFN1
    '
    Me.txtFN1.AcceptsReturn = True
    Me.txtFN1.Enabled = False
    Me.txtFN1.Location = New System.Drawing.Point(242, 3)
    Me.txtFN1.Name = "txtFN1"
    Me.txtFN1.Size = New System.Drawing.Size(159, 20)
    Me.txtFN1.TabIndex = 242
    '
    'txtFN30
    '
    Me.txtFN30.Enabled = False
    Me.txtFN30.Location = New System.Drawing.Point(243, 699)
    Me.txtFN30.Name = "txtFN30"
    Me.txtFN30.Size = New System.Drawing.Size(158, 20)
    Me.txtFN30.TabIndex = 271
    '
    'txtFN29
    '
    Me.txtFN29.Enabled = False
    Me.txtFN29.Location = New System.Drawing.Point(243, 675)
    Me.txtFN29.Name = "txtFN29"
    Me.txtFN29.Size = New System.Drawing.Size(158, 20)
    Me.txtFN29.TabIndex = 270
    '
    'txtFN28
    '
    Me.txtFN28.Enabled = False
    Me.txtFN28.Location = New System.Drawing.Point(243, 651)
    Me.txtFN28.Name = "txtFN28"
    Me.txtFN28.Size = New System.Drawing.Size(158, 20)
    Me.txtFN28.TabIndex = 269
    '
    'txtFN27
    '
    Me.txtFN27.Enabled = False
    Me.txtFN27.Location = New System.Drawing.Point(243, 627)
    Me.txtFN27.Name = "txtFN27"
    Me.txtFN27.Size = New System.Drawing.Size(159, 20)
    Me.txtFN27.TabIndex = 268
    '
    'txtFN26
    '
    Me.txtFN26.Enabled = False
    Me.txtFN26.Location = New System.Drawing.Point(243, 603)
    Me.txtFN26.Name = "txtFN26"
    Me.txtFN26.Size = New System.Drawing.Size(158, 20)
    Me.txtFN26.TabIndex = 267
    '
    'txtFN25
    '
    Me.txtFN25.Enabled = False
    Me.txtFN25.Location = New System.Drawing.Point(243, 579)
    Me.txtFN25.Name = "txtFN25"
    Me.txtFN25.Size = New System.Drawing.Size(158, 20)
    Me.txtFN25.TabIndex = 266
    '
    'txtFN24
    '
    Me.txtFN24.Enabled = False
    Me.txtFN24.Location = New System.Drawing.Point(243, 555)
    Me.txtFN24.Name = "txtFN24"
    Me.txtFN24.Size = New System.Drawing.Size(158, 20)
    Me.txtFN24.TabIndex = 265
    '
    'txtFN23
    '
    Me.txtFN23.Enabled = False
    Me.txtFN23.Location = New System.Drawing.Point(243, 531)
    Me.txtFN23.Name = "txtFN23"
    Me.txtFN23.Size = New System.Drawing.Size(158, 20)
    Me.txtFN23.TabIndex = 264
    '
    'txtFN22
    '
    Me.txtFN22.Enabled = False
    Me.txtFN22.Location = New System.Drawing.Point(243, 507)
    Me.txtFN22.Name = "txtFN22"
    Me.txtFN22.Size = New System.Drawing.Size(158, 20)
    Me.txtFN22.TabIndex = 263
    '
    'txtFN21
    '
    Me.txtFN21.AcceptsReturn = True
    Me.txtFN21.Enabled = False
    Me.txtFN21.Location = New System.Drawing.Point(243, 483)
    Me.txtFN21.Name = "txtFN21"
    Me.txtFN21.Size = New System.Drawing.Size(159, 20)
    Me.txtFN21.TabIndex = 262
    '
    'txtFN20
    '
    Me.txtFN20.Enabled = False
    Me.txtFN20.Location = New System.Drawing.Point(243, 459)
    Me.txtFN20.Name = "txtFN20"
    Me.txtFN20.Size = New System.Drawing.Size(158, 20)
    Me.txtFN20.TabIndex = 261
    '
    'txtFN19
    '
    Me.txtFN19.Enabled = False
    Me.txtFN19.Location = New System.Drawing.Point(243, 435)
    Me.txtFN19.Name = "txtFN19"
    Me.txtFN19.Size = New System.Drawing.Size(159, 20)
    Me.txtFN19.TabIndex = 260
    '
    'txtFN18
    '
    Me.txtFN18.Enabled = False
    Me.txtFN18.Location = New System.Drawing.Point(243, 411)
    Me.txtFN18.Name = "txtFN18"
    Me.txtFN18.Size = New System.Drawing.Size(158, 20)
    Me.txtFN18.TabIndex = 259
    '
    'Form2
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoScroll = True
    Me.ClientSize = New System.Drawing.Size(792, 601)
    Me.Controls.Add(Me.Panel1)
    Me.Name = "Form2"
    Me.Text = "Form2"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents txtFN16 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN17 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN15 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN14 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN13 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN12 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN11 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN10 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN9 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN8 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN7 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN6 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN5 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN4 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN3 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN2 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN1 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN30 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN29 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN28 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN27 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN26 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN25 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN24 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN23 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN22 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN21 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN20 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN19 As System.Windows.Forms.TextBox
  Friend WithEvents txtFN18 As System.Windows.Forms.TextBox
End Class
