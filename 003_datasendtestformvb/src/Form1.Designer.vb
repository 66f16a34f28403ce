<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region " initialize label source "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.lblL = New System.Windows.Forms.Label()
        Me.lblH = New System.Windows.Forms.Label()
        Me.txtL = New System.Windows.Forms.TextBox()
        Me.txtH = New System.Windows.Forms.TextBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.txtPrt = New System.Windows.Forms.TextBox()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        ' 
        ' btnAbout
        ' 
        Me.btnAbout.Location = New System.Drawing.Point(199, 114)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(75, 23)
        Me.btnAbout.TabIndex = 19
        Me.btnAbout.Text = "About"
        Me.btnAbout.UseVisualStyleBackColor = True
        ' 
        ' lblL
        ' 
        Me.lblL.AutoSize = True
        Me.lblL.Location = New System.Drawing.Point(148, 56)
        Me.lblL.Name = "lblL"
        Me.lblL.Size = New System.Drawing.Size(119, 12)
        Me.lblL.TabIndex = 18
        Me.lblL.Text = "Destination Address L"
        ' 
        ' lblH
        ' 
        Me.lblH.AutoSize = True
        Me.lblH.Location = New System.Drawing.Point(10, 56)
        Me.lblH.Name = "lblH"
        Me.lblH.Size = New System.Drawing.Size(121, 12)
        Me.lblH.TabIndex = 17
        Me.lblH.Text = "Destination Address H"
        ' 
        ' txtL
        ' 
        Me.txtL.Location = New System.Drawing.Point(150, 74)
        Me.txtL.Name = "txtL"
        Me.txtL.Size = New System.Drawing.Size(100, 19)
        Me.txtL.TabIndex = 16
        Me.txtL.Text = "40712840"
        ' 
        ' txtH
        ' 
        Me.txtH.Location = New System.Drawing.Point(12, 74)
        Me.txtH.Name = "txtH"
        Me.txtH.Size = New System.Drawing.Size(100, 19)
        Me.txtH.TabIndex = 15
        Me.txtH.Text = "0013A200"
        ' 
        ' btnSend
        ' 
        Me.btnSend.Location = New System.Drawing.Point(118, 114)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 14
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        ' 
        ' txtPrt
        ' 
        Me.txtPrt.Location = New System.Drawing.Point(12, 16)
        Me.txtPrt.Name = "txtPrt"
        Me.txtPrt.Size = New System.Drawing.Size(100, 19)
        Me.txtPrt.TabIndex = 13
        Me.txtPrt.Text = "COM1"
        ' 
        ' txtData
        ' 
        Me.txtData.Location = New System.Drawing.Point(12, 118)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(100, 19)
        Me.txtData.TabIndex = 12
        Me.txtData.Text = "testdata"
        ' 
        ' btnClose
        ' 
        Me.btnClose.Location = New System.Drawing.Point(199, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        ' 
        ' btnOpen
        ' 
        Me.btnOpen.Location = New System.Drawing.Point(118, 12)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(75, 23)
        Me.btnOpen.TabIndex = 10
        Me.btnOpen.Text = "Open"
        Me.btnOpen.UseVisualStyleBackColor = True
        ' 
        ' Form1
        ' 
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 12.0F)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 153)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.lblL)
        Me.Controls.Add(Me.lblH)
        Me.Controls.Add(Me.txtL)
        Me.Controls.Add(Me.txtH)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.txtPrt)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOpen)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

    Private WithEvents btnAbout As System.Windows.Forms.Button
    Private WithEvents lblL As System.Windows.Forms.Label
    Private WithEvents lblH As System.Windows.Forms.Label
    Private WithEvents txtL As System.Windows.Forms.TextBox
    Private WithEvents txtH As System.Windows.Forms.TextBox
    Private WithEvents btnSend As System.Windows.Forms.Button
    Private WithEvents txtPrt As System.Windows.Forms.TextBox
    Private WithEvents txtData As System.Windows.Forms.TextBox
    Private WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents btnOpen As System.Windows.Forms.Button

End Class
