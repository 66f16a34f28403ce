' Opens a serial port named in a text box and sends typed characters to two typed address strings
' through datasend_api.send_api. The port field is shared by the open, close and send handlers, so
' Open should run before Send or Close; reopening replaces the port.
#Region " Imports "

Option Explicit On
Option Strict On
Imports System
Imports System.IO.Ports

#End Region

Public Partial Class Form1

    Private port As SerialPort

#Region " Form_load "
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = "datasend_test_form_vb"
    End Sub

#End Region


#Region " open_close "
    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpen.Click

        Dim strPortName As String = Me.txtPrt.Text

        Try

            ' Closes any earlier port before the field is replaced, so the old connection is
            ' released.
            If port IsNot Nothing Then port.Close()
            port = New SerialPort(strPortName, 9600)

            port.Parity = Parity.None
            port.StopBits = StopBits.One
            port.Handshake = Handshake.None
            port.DtrEnable = False
            port.RtsEnable = False
            port.Open()

        Catch ex As Exception
            ' Errors such as an unknown or busy port name are only shown; the field keeps the new,
            ' unopened port.
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Try
            ' Any exception, including the one raised when Open was never clicked and port is
            ' Nothing, is ignored.
            port.Close()
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSend.Click
        Dim arData As Char()
        Dim strData As String
        Dim strAddrH As String
        Dim strAddrL As String

        strData = txtData.Text
        arData = strData.ToCharArray()

        strAddrH = txtH.Text
        strAddrL = txtL.Text

        ' Each click builds a new sender over whatever port the field holds at that moment.
        Dim testsend As New datasend_api.send_api(Me.port)
        testsend.datasend(strAddrH, strAddrL, arData)

    End Sub

    Private Sub btnAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAbout.Click
        Dim aboutForm As New AboutBox1()
        aboutForm.Show()
    End Sub



End Class
