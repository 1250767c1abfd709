''' <summary>
''' Opens the USB device once when the form loads and closes it when the form closes. In between,
''' two buttons each send a fixed 18-byte command through Usb_Qu_write, and a third reads
''' Usb_Qu_Getstate and shows its low four bits in Text1.
''' </summary>
Public Class Form1

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim ret As Boolean
        ' The array holds 18 bytes. Visual Basic sets a new Byte array to zero, so bytes 6 through
        ' 17 stay zero and only the first six are filled.
        Dim CommandBuffer(0 To 17) As Byte
        CommandBuffer(0) = &H1
        CommandBuffer(1) = &H2
        CommandBuffer(2) = &H64
        CommandBuffer(3) = 1
        CommandBuffer(4) = 2
        CommandBuffer(5) = 2
        ' Only the Boolean result is used, and it only picks the status message shown in Text1.
        ret = Usb_Qu_write(0, 0, CommandBuffer(0))
        If ret = True Then
            Text1.Text = " Send Success"
        Else
            Text1.Text = " Send Error"
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim ret As Boolean
        Dim CommandBuffer(0 To 17) As Byte
        ' The layout matches Button3's buffer, but bytes 0 to 4 are zero and byte 5 is 1.
        CommandBuffer(0) = &H0
        CommandBuffer(1) = &H0
        CommandBuffer(2) = &H0
        CommandBuffer(3) = 0
        CommandBuffer(4) = 0
        CommandBuffer(5) = 1
        ret = Usb_Qu_write(0, 0, CommandBuffer(0))
        If ret = True Then
            Text1.Text = " All_off"
        Else
            Text1.Text = " Send Error"
        End If
    End Sub


    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Dim state As Integer
        Dim stateText As String = ""
        ' Bits 0 to 3 are each tested on their own, with (O) for set and (X) for clear. For
        ' example, state 5 (binary 0101) gives index_0(O) index_1(X) index_2(O) index_3(X). Higher
        ' bits are ignored.
        state = Usb_Qu_Getstate()
        If (state And &H1) = 1 Then
            stateText = stateText + "index_0(O)  "
        Else
            stateText = stateText + "index_0(X)  "
        End If
        If (state And &H2) = 2 Then
            stateText = stateText + "index_1(O)  "
        Else
            stateText = stateText + "index_1(X)  "
        End If
        If (state And &H4) = 4 Then
            stateText = stateText + "index_2(O)  "
        Else
            stateText = stateText + "index_2(X)  "
        End If
        If (state And &H8) = 8 Then
            stateText = stateText + "index_3(O)  "
        Else
            stateText = stateText + "index_3(X)  "
        End If
        Text1.Text = stateText
    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Usb_Qu_Open()
    End Sub

    Private Sub Form1_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' This pairs with the Usb_Qu_Open call in Form1_Load.
        Usb_Qu_Close()
    End Sub

End Class
