' The real Form1, shown as the program shows it, over the driver's stand-in in stubs/.
' UX64_DLLB_UNITS is process-wide, so these tests stay in one class and run one by one.
Public Class Form1Tests

    Private Shared Function ShowForm(units As String) As Form1
        Environment.SetEnvironmentVariable("UX64_DLLB_UNITS", units)
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    Private Shared Function ClickButton(form As Form1, button As String) As String
        CType(form.Controls(button), Button).PerformClick()
        Return form.Controls("Text1").Text
    End Function

    <Fact>
    Public Sub UnitZeroPluggedIn_LampWriteAllOffAndReadState()
        Dim form = ShowForm(Nothing)
        Try
            Assert.Equal("index_0(O)  index_1(X)  index_2(X)  index_3(X)  ", ClickButton(form, "Button4"))
            Assert.Equal(" Send Success", ClickButton(form, "Button3"))
            Assert.Equal(" All_off", ClickButton(form, "Button2"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UnitZeroMissing_WritesFailAndOtherUnitsShowReady()
        Dim form = ShowForm("1,2,3")
        Try
            Assert.Equal("index_0(X)  index_1(O)  index_2(O)  index_3(O)  ", ClickButton(form, "Button4"))
            Assert.Equal(" Send Error", ClickButton(form, "Button3"))
            Assert.Equal(" Send Error", ClickButton(form, "Button2"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingAFormClosesTheDriver()
        Dim first = ShowForm(Nothing)
        Dim second = ShowForm(Nothing)
        Try
            first.Close()
            Assert.Equal("index_0(X)  index_1(X)  index_2(X)  index_3(X)  ", ClickButton(second, "Button4"))
        Finally
            second.Close()
        End Try
    End Sub

End Class
