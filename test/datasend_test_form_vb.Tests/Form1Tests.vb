Imports datasend_test_form_vb

Public Class Form1Tests

    ''' <summary>
    ''' Pumps the message loop after the click so the handler's effects finish before the test
    ''' checks the line or the open forms.
    ''' </summary>
    Private Shared Sub Click(ByVal form As Form, ByVal name As String)
        CType(form.Controls(name), Button).PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub OpenSendsTheDataFieldUntilClose()
        ' Each test makes its own pty pair; the form is disposed first, then the line.
        Using line As New SerialLine(), form As New Form1()
            form.Show()
            form.Controls("txtPrt").Text = line.Port
            form.Controls("txtData").Text = "AB"
            Click(form, "btnOpen")
            Click(form, "btnSend")

            ' Received reads until the line is quiet, so the whole frame written by Send must
            ' match byte for byte.
            Assert.Equal(New Byte() {&H7E, &H0, &H10, &H10, &H1, &H0, &H13, &HA2, &H0, &H40, &H71, &H28, &H40,
                &HFF, &HFE, &H0, &H0, &H41, &H42, &HA0}, line.Received())

            Click(form, "btnClose")
            ' Once the port is closed, a further Send must put nothing on the line.
            Click(form, "btnSend")

            Assert.Empty(line.Received())
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Using form As New Form1()
            form.Show()
            Click(form, "btnAbout")
            ' Single fails the test unless exactly one about box is open.
            Dim about As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1)().Single()

            Assert.Equal("Version " & GetType(Form1).Assembly.GetName().Version.ToString(), about.Controls("lblVersion").Text)
            about.Close()
        End Using
    End Sub
End Class
