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

    <Theory>
    <InlineData(Nothing, "index_0(O)  index_1(X)  index_2(X)  index_3(X)  ", " Send Success", " All_off")>
    <InlineData("1,2,3", "index_0(X)  index_1(O)  index_2(O)  index_3(O)  ", " Send Error", " Send Error")>
    Public Sub ReadStateLampWriteAndAllOff(units As String, readState As String, lampWrite As String, allOff As String)
        Dim form = ShowForm(units)
        Try
            Assert.Equal(readState, ClickButton(form, "Button4"))
            Assert.Equal(lampWrite, ClickButton(form, "Button3"))
            Assert.Equal(allOff, ClickButton(form, "Button2"))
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
