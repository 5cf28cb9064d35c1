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
    Me.MarqueeBorder1 = New MarqueeControlLibrary.MarqueeBorder()
    Me.MarqueeText1 = New MarqueeControlLibrary.MarqueeText()
    Me.SuspendLayout()
    '
    'MarqueeBorder1
    '
    Me.MarqueeBorder1.DarkColor = System.Drawing.Color.Red
    Me.MarqueeBorder1.Enabled = True
    Me.MarqueeBorder1.ForeColor = System.Drawing.Color.Yellow
    Me.MarqueeBorder1.LightColor = System.Drawing.Color.Lime
    Me.MarqueeBorder1.LightPeriod = 3
    Me.MarqueeBorder1.LightShape = MarqueeControlLibrary.MarqueeLightShape.Dot
    Me.MarqueeBorder1.LightSize = 8
    Me.MarqueeBorder1.LightSpacing = 10
    Me.MarqueeBorder1.Location = New System.Drawing.Point(40, 23)
    Me.MarqueeBorder1.Name = "MarqueeBorder1"
    Me.MarqueeBorder1.Size = New System.Drawing.Size(200, 100)
    Me.MarqueeBorder1.SpinDirection = MarqueeControlLibrary.MarqueeSpinDirection.Clockwise
    Me.MarqueeBorder1.TabIndex = 0
    Me.MarqueeBorder1.UpdatePeriod = 100
    Me.MarqueeBorder1.Visible = True
    '
    'MarqueeText1
    '
    Me.MarqueeText1.AutoSize = True
    Me.MarqueeText1.DarkColor = System.Drawing.Color.Yellow
    Me.MarqueeText1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MarqueeText1.ForeColor = System.Drawing.Color.Red
    Me.MarqueeText1.LightColor = System.Drawing.Color.Red
    Me.MarqueeText1.Location = New System.Drawing.Point(50, 152)
    Me.MarqueeText1.Name = "MarqueeText1"
    Me.MarqueeText1.Size = New System.Drawing.Size(138, 24)
    Me.MarqueeText1.TabIndex = 1
    Me.MarqueeText1.Text = "Marquee Text1"
    Me.MarqueeText1.UpdatePeriod = 100
    '
    'Form1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(366, 265)
    Me.Controls.Add(Me.MarqueeText1)
    Me.Controls.Add(Me.MarqueeBorder1)
    Me.Name = "Form1"
    Me.Text = "Form1"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents MarqueeBorder1 As MarqueeControlLibrary.MarqueeBorder
  Friend WithEvents MarqueeText1 As MarqueeControlLibrary.MarqueeText

End Class
