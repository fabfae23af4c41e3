<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.rtbSource = New System.Windows.Forms.RichTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtUrl = New System.Windows.Forms.TextBox
        Me.cmdGO = New System.Windows.Forms.Button
        Me.wbWeb = New System.Windows.Forms.WebBrowser
        Me.Label2 = New System.Windows.Forms.Label
        Me.extract = New System.Windows.Forms.Button
        Me.rtbResult = New System.Windows.Forms.RichTextBox
        Me.cmdExtractTwo = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'rtbSource
        '
        Me.rtbSource.Location = New System.Drawing.Point(10, 41)
        Me.rtbSource.Name = "rtbSource"
        Me.rtbSource.Size = New System.Drawing.Size(658, 242)
        Me.rtbSource.TabIndex = 0
        Me.rtbSource.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "URL:"
        '
        'txtUrl
        '
        Me.txtUrl.Location = New System.Drawing.Point(51, 7)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(519, 20)
        Me.txtUrl.TabIndex = 2
        Me.txtUrl.Text = "http://www.x-rates.com/"
        '
        'cmdGO
        '
        Me.cmdGO.Location = New System.Drawing.Point(593, 7)
        Me.cmdGO.Name = "cmdGO"
        Me.cmdGO.Size = New System.Drawing.Size(61, 20)
        Me.cmdGO.TabIndex = 3
        Me.cmdGO.Text = "GO"
        Me.cmdGO.UseVisualStyleBackColor = True
        '
        'wbWeb
        '
        Me.wbWeb.Location = New System.Drawing.Point(10, 409)
        Me.wbWeb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbWeb.Name = "wbWeb"
        Me.wbWeb.Size = New System.Drawing.Size(658, 95)
        Me.wbWeb.TabIndex = 4
        Me.wbWeb.Url = New System.Uri("", System.UriKind.Relative)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 296)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Extracted Numbers:"
        '
        'extract
        '
        Me.extract.Location = New System.Drawing.Point(144, 289)
        Me.extract.Name = "extract"
        Me.extract.Size = New System.Drawing.Size(171, 19)
        Me.extract.TabIndex = 7
        Me.extract.Text = "Extract First"
        Me.extract.UseVisualStyleBackColor = True
        '
        'rtbResult
        '
        Me.rtbResult.Location = New System.Drawing.Point(10, 314)
        Me.rtbResult.Name = "rtbResult"
        Me.rtbResult.Size = New System.Drawing.Size(658, 83)
        Me.rtbResult.TabIndex = 8
        Me.rtbResult.Text = ""
        '
        'cmdExtractTwo
        '
        Me.cmdExtractTwo.Location = New System.Drawing.Point(340, 289)
        Me.cmdExtractTwo.Name = "cmdExtractTwo"
        Me.cmdExtractTwo.Size = New System.Drawing.Size(328, 19)
        Me.cmdExtractTwo.TabIndex = 9
        Me.cmdExtractTwo.Text = "Extract Second"
        Me.cmdExtractTwo.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 516)
        Me.Controls.Add(Me.cmdExtractTwo)
        Me.Controls.Add(Me.rtbResult)
        Me.Controls.Add(Me.extract)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.wbWeb)
        Me.Controls.Add(Me.cmdGO)
        Me.Controls.Add(Me.txtUrl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rtbSource)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rtbSource As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUrl As System.Windows.Forms.TextBox
    Friend WithEvents cmdGO As System.Windows.Forms.Button
    Friend WithEvents wbWeb As System.Windows.Forms.WebBrowser
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents extract As System.Windows.Forms.Button
    Friend WithEvents rtbResult As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdExtractTwo As System.Windows.Forms.Button

End Class
