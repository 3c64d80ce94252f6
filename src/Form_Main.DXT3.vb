' Keeps the checkbox rows chk5 to chk23 in step with their labels and buttons, and writes a bitmap
' to disk as a DXT3 (BC2) DDS file. SaveDXT3asXBMP walks the image in 4x4 blocks. For each block
' it packs the alpha through a4_to_shortbytes, picks two end colours, and widens them back through
' color16_to_color and color16_to_color_byte to build the four-colour palette. It then writes the
' end colours through integer_to_shortbytes. The bit helpers split a number into a Boolean array
' indexed by bit position, subtracting powers of two from the top down, and bits_to_byte sums such
' an array back into a value.
Option Explicit On 

Imports MyDXT

Partial Public Class Form_Main

#Region "cleanup"
    ''' <summary>
    ''' Each box has a row of controls with its number: lblCat, lblSel, bb and bl. Unchecking the
    ''' box disables lblCat and hides the other three; checking it restores them. chk5 to chk8 act
    ''' as one group and chk19 and chk20 as a pair, so toggling any member forces every other member
    ''' to the same state. Each remaining box affects only its own row.
    ''' </summary>
    Private Sub CheckBoxes_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chk5.CheckedChanged, chk6.CheckedChanged, chk7.CheckedChanged, chk8.CheckedChanged, _
    chk9.CheckedChanged, chk10.CheckedChanged, chk11.CheckedChanged, chk12.CheckedChanged, _
    chk13.CheckedChanged, chk14.CheckedChanged, chk15.CheckedChanged, chk16.CheckedChanged, _
    chk17.CheckedChanged, chk18.CheckedChanged, chk19.CheckedChanged, chk20.CheckedChanged, _
    chk21.CheckedChanged, chk22.CheckedChanged, chk23.CheckedChanged

        ' The box is identified by TabIndex, read late-bound from sender. Each branch then reads
        ' the box it names, so TabIndex 905 to 923 must stay on chk5 to chk23 in that order. A
        ' sender with any other TabIndex matches no branch and changes nothing.
        Dim which As Object = sender.tabindex

        If which = 905 Then 'chk5 
            If chk5.Checked = False Then
                lblCat5.Enabled = False
                lblSel5.Visible = False
                bb5.Visible = False
                bl5.Visible = False
                lblCat6.Enabled = False
                lblSel6.Visible = False
                bb6.Visible = False
                bl6.Visible = False
                lblCat7.Enabled = False
                lblSel7.Visible = False
                bb7.Visible = False
                bl7.Visible = False
                lblCat8.Enabled = False
                lblSel8.Visible = False
                bb8.Visible = False
                bl8.Visible = False
                ' Setting a sibling's Checked raises this handler again, but only when that box's
                ' state actually changes. Unchecking chk5 re-enters for chk6, which re-enters for
                ' chk7, which re-enters for chk8. Each nested call finds its boxes already in the
                ' target state, so the chain ends after three nested calls.
                chk5.Checked = False
                chk6.Checked = False
                chk7.Checked = False
                chk8.Checked = False
            Else
                ' Here the boxes are set before the controls are shown, the reverse of the
                ' unchecked branch. The nested calls run this same branch, so the final state does
                ' not depend on the order.
                chk5.Checked = True
                chk6.Checked = True
                chk7.Checked = True
                chk8.Checked = True
                lblCat5.Enabled = True
                lblSel5.Visible = True
                bb5.Visible = True
                bl5.Visible = True
                lblCat6.Enabled = True
                lblSel6.Visible = True
                bb6.Visible = True
                bl6.Visible = True
                lblCat7.Enabled = True
                lblSel7.Visible = True
                bb7.Visible = True
                bl7.Visible = True
                lblCat8.Enabled = True
                lblSel8.Visible = True
                bb8.Visible = True
                bl8.Visible = True
            End If
        ElseIf which = 906 Then 'chk6
            ' This branch behaves like the chk5 branch; the four group branches differ only in
            ' which box they test.
            If chk6.Checked = False Then
                lblCat5.Enabled = False
                lblSel5.Visible = False
                bb5.Visible = False
                bl5.Visible = False
                lblCat6.Enabled = False
                lblSel6.Visible = False
                bb6.Visible = False
                bl6.Visible = False
                lblCat7.Enabled = False
                lblSel7.Visible = False
                bb7.Visible = False
                bl7.Visible = False
                lblCat8.Enabled = False
                lblSel8.Visible = False
                bb8.Visible = False
                bl8.Visible = False
                chk5.Checked = False
                chk6.Checked = False
                chk7.Checked = False
                chk8.Checked = False
            Else
                chk5.Checked = True
                chk6.Checked = True
                chk7.Checked = True
                chk8.Checked = True
                lblCat5.Enabled = True
                lblSel5.Visible = True
                bb5.Visible = True
                bl5.Visible = True
                lblCat6.Enabled = True
                lblSel6.Visible = True
                bb6.Visible = True
                bl6.Visible = True
                lblCat7.Enabled = True
                lblSel7.Visible = True
                bb7.Visible = True
                bl7.Visible = True
                lblCat8.Enabled = True
                lblSel8.Visible = True
                bb8.Visible = True
                bl8.Visible = True
            End If
        ElseIf which = 907 Then 'chk7
            If chk7.Checked = False Then
                lblCat5.Enabled = False
                lblSel5.Visible = False
                bb5.Visible = False
                bl5.Visible = False
                lblCat6.Enabled = False
                lblSel6.Visible = False
                bb6.Visible = False
                bl6.Visible = False
                lblCat7.Enabled = False
                lblSel7.Visible = False
                bb7.Visible = False
                bl7.Visible = False
                lblCat8.Enabled = False
                lblSel8.Visible = False
                bb8.Visible = False
                bl8.Visible = False
                chk5.Checked = False
                chk6.Checked = False
                chk7.Checked = False
                chk8.Checked = False
            Else
                chk5.Checked = True
                chk6.Checked = True
                chk7.Checked = True
                chk8.Checked = True
                lblCat5.Enabled = True
                lblSel5.Visible = True
                bb5.Visible = True
                bl5.Visible = True
                lblCat6.Enabled = True
                lblSel6.Visible = True
                bb6.Visible = True
                bl6.Visible = True
                lblCat7.Enabled = True
                lblSel7.Visible = True
                bb7.Visible = True
                bl7.Visible = True
                lblCat8.Enabled = True
                lblSel8.Visible = True
                bb8.Visible = True
                bl8.Visible = True
            End If
        ElseIf which = 908 Then 'chk8
            If chk8.Checked = False Then
                lblCat5.Enabled = False
                lblSel5.Visible = False
                bb5.Visible = False
                bl5.Visible = False
                lblCat6.Enabled = False
                lblSel6.Visible = False
                bb6.Visible = False
                bl6.Visible = False
                lblCat7.Enabled = False
                lblSel7.Visible = False
                bb7.Visible = False
                bl7.Visible = False
                lblCat8.Enabled = False
                lblSel8.Visible = False
                bb8.Visible = False
                bl8.Visible = False
                chk5.Checked = False
                chk6.Checked = False
                chk7.Checked = False
                chk8.Checked = False
            Else
                chk5.Checked = True
                chk6.Checked = True
                chk7.Checked = True
                chk8.Checked = True
                lblCat5.Enabled = True
                lblSel5.Visible = True
                bb5.Visible = True
                bl5.Visible = True
                lblCat6.Enabled = True
                lblSel6.Visible = True
                bb6.Visible = True
                bl6.Visible = True
                lblCat7.Enabled = True
                lblSel7.Visible = True
                bb7.Visible = True
                bl7.Visible = True
                lblCat8.Enabled = True
                lblSel8.Visible = True
                bb8.Visible = True
                bl8.Visible = True
            End If
        ElseIf which = 909 Then 'chk9
            ' chk9 to chk18 each touch only their own row and set no other box, so these branches
            ' never re-enter the handler.
            If chk9.Checked = False Then
                lblCat9.Enabled = False
                lblSel9.Visible = False
                bb9.Visible = False
                bl9.Visible = False
            Else
                lblCat9.Enabled = True
                lblSel9.Visible = True
                bb9.Visible = True
                bl9.Visible = True
            End If
        ElseIf which = 910 Then 'chk10
            If chk10.Checked = False Then
                lblCat10.Enabled = False
                lblSel10.Visible = False
                bb10.Visible = False
                bl10.Visible = False
            Else
                lblCat10.Enabled = True
                lblSel10.Visible = True
                bb10.Visible = True
                bl10.Visible = True
            End If
        ElseIf which = 911 Then 'chk11
            If chk11.Checked = False Then
                lblCat11.Enabled = False
                lblSel11.Visible = False
                bb11.Visible = False
                bl11.Visible = False
            Else
                lblCat11.Enabled = True
                lblSel11.Visible = True
                bb11.Visible = True
                bl11.Visible = True
            End If
        ElseIf which = 912 Then 'chk12
            If chk12.Checked = False Then
                lblCat12.Enabled = False
                lblSel12.Visible = False
                bb12.Visible = False
                bl12.Visible = False
            Else
                lblCat12.Enabled = True
                lblSel12.Visible = True
                bb12.Visible = True
                bl12.Visible = True
            End If
        ElseIf which = 913 Then 'chk13
            If chk13.Checked = False Then
                lblCat13.Enabled = False
                lblSel13.Visible = False
                bb13.Visible = False
                bl13.Visible = False
            Else
                lblCat13.Enabled = True
                lblSel13.Visible = True
                bb13.Visible = True
                bl13.Visible = True
            End If
        ElseIf which = 914 Then 'chk14
            If chk14.Checked = False Then
                lblCat14.Enabled = False
                lblSel14.Visible = False
                bb14.Visible = False
                bl14.Visible = False
            Else
                lblCat14.Enabled = True
                lblSel14.Visible = True
                bb14.Visible = True
                bl14.Visible = True
            End If
        ElseIf which = 915 Then 'chk15
            If chk15.Checked = False Then
                lblCat15.Enabled = False
                lblSel15.Visible = False
                bb15.Visible = False
                bl15.Visible = False
            Else
                lblCat15.Enabled = True
                lblSel15.Visible = True
                bb15.Visible = True
                bl15.Visible = True
            End If
        ElseIf which = 916 Then 'chk16
            If chk16.Checked = False Then
                lblCat16.Enabled = False
                lblSel16.Visible = False
                bb16.Visible = False
                bl16.Visible = False
            Else
                lblCat16.Enabled = True
                lblSel16.Visible = True
                bb16.Visible = True
                bl16.Visible = True
            End If
        ElseIf which = 917 Then 'chk17
            If chk17.Checked = False Then
                lblCat17.Enabled = False
                lblSel17.Visible = False
                bb17.Visible = False
                bl17.Visible = False
            Else
                lblCat17.Enabled = True
                lblSel17.Visible = True
                bb17.Visible = True
                bl17.Visible = True
            End If
        ElseIf which = 918 Then 'chk18
            If chk18.Checked = False Then
                lblCat18.Enabled = False
                lblSel18.Visible = False
                bb18.Visible = False
                bl18.Visible = False
            Else
                lblCat18.Enabled = True
                lblSel18.Visible = True
                bb18.Visible = True
                bl18.Visible = True
            End If
        ElseIf which = 919 Then 'chk19
            If chk19.Checked = False Then
                ' chk19 and chk20 behave like the chk5 group on a smaller scale: re-entry happens
                ' once, when the partner's state changes.
                chk19.Checked = False
                chk20.Checked = False
                lblCat19.Enabled = False
                lblSel19.Visible = False
                bb19.Visible = False
                bl19.Visible = False
                lblCat20.Enabled = False
                lblSel20.Visible = False
                bb20.Visible = False
                bl20.Visible = False
            Else
                chk19.Checked = True
                chk20.Checked = True
                lblCat19.Enabled = True
                lblSel19.Visible = True
                bb19.Visible = True
                bl19.Visible = True
                lblCat20.Enabled = True
                lblSel20.Visible = True
                bb20.Visible = True
                bl20.Visible = True
            End If
        ElseIf which = 920 Then 'chk20
            If chk20.Checked = False Then
                chk19.Checked = False
                chk20.Checked = False
                lblCat19.Enabled = False
                lblSel19.Visible = False
                bb19.Visible = False
                bl19.Visible = False
                lblCat20.Enabled = False
                lblSel20.Visible = False
                bb20.Visible = False
                bl20.Visible = False
            Else
                chk19.Checked = True
                chk20.Checked = True
                lblCat19.Enabled = True
                lblSel19.Visible = True
                bb19.Visible = True
                bl19.Visible = True
                lblCat20.Enabled = True
                lblSel20.Visible = True
                bb20.Visible = True
                bl20.Visible = True
            End If
        ElseIf which = 921 Then 'chk21
            ' chk21 to chk23 are independent again, like chk9 to chk18.
            If chk21.Checked = False Then
                lblCat21.Enabled = False
                lblSel21.Visible = False
                bb21.Visible = False
                bl21.Visible = False
            Else
                lblCat21.Enabled = True
                lblSel21.Visible = True
                bb21.Visible = True
                bl21.Visible = True
            End If
        ElseIf which = 922 Then 'chk22
            If chk22.Checked = False Then
                lblCat22.Enabled = False
                lblSel22.Visible = False
                bb22.Visible = False
                bl22.Visible = False
            Else
                lblCat22.Enabled = True
                lblSel22.Visible = True
                bb22.Visible = True
                bl22.Visible = True
            End If
        ElseIf which = 923 Then 'chk23
            If chk23.Checked = False Then
                lblCat23.Enabled = False
                lblSel23.Visible = False
                bb23.Visible = False
                bl23.Visible = False
            Else
                lblCat23.Enabled = True
                lblSel23.Visible = True
                bb23.Visible = True
                bl23.Visible = True
            End If


        End If



    End Sub
#End Region
    ''' <summary>
    ''' Extracts one channel of an RGB565 value as its raw field, shifted down to bit 0. "R" returns
    ''' bits 15 to 11 (0 to 31), "G" returns bits 10 to 5 (0 to 63), and "B" returns bits 4 to 0 (0
    ''' to 31). Any other string leaves every result bit clear and returns 0. Example: &amp;HF81F
    ''' (63519) gives R=31, G=0 and B=31.
    ''' </summary>
    Private Function color16_to_color_byte(ByVal which As String, ByVal incolor As Integer) As Byte
        Dim bitarr(15) As Boolean
        Dim rbitarr() As Boolean
        Dim l As Integer = incolor


        ' Bits are peeled off from the top. Each test sets one bit and subtracts its weight, which
        ' leaves l below that weight for the next test. A negative input sets no bits. An input of
        ' 65535 or more passes every test and reads as &HFFFF.
        If l >= 32768 Then
            bitarr(15) = True
            l = l - 32768
        End If

        If l >= 16384 Then
            bitarr(14) = True
            l = l - 16384
        End If

        If l >= 8192 Then
            bitarr(13) = True
            l = l - 8192
        End If

        If l >= 4096 Then
            bitarr(12) = True
            l = l - 4096
        End If

        If l >= 2048 Then
            bitarr(11) = True
            l = l - 2048
        End If

        If l >= 1024 Then
            bitarr(10) = True
            l = l - 1024
        End If

        If l >= 512 Then
            bitarr(9) = True
            l = l - 512
        End If

        If l >= 256 Then
            bitarr(8) = True
            l = l - 256
        End If

        If l >= 128 Then
            bitarr(7) = True
            l = l - 128
        End If

        If l >= 64 Then
            bitarr(6) = True
            l = l - 64
        End If

        If l >= 32 Then
            bitarr(5) = True
            l = l - 32
        End If

        If l >= 16 Then
            bitarr(4) = True
            l = l - 16
        End If

        If l >= 8 Then
            bitarr(3) = True
            l = l - 8
        End If

        If l >= 4 Then
            bitarr(2) = True
            l = l - 4
        End If

        If l >= 2 Then
            bitarr(1) = True
            l = l - 2
        End If

        If l >= 1 Then
            bitarr(0) = True
            l = l - 1
        End If

        ' The new eight-element array starts all False, so bits above the channel's width stay 0
        ' and the byte cannot exceed 31 or 63.
        ReDim rbitarr(7)

        If which = "R" Then
            rbitarr(4) = bitarr(15)
            rbitarr(3) = bitarr(14)
            rbitarr(2) = bitarr(13)
            rbitarr(1) = bitarr(12)
            rbitarr(0) = bitarr(11)
        End If

        If which = "G" Then
            rbitarr(5) = bitarr(10)
            rbitarr(4) = bitarr(9)
            rbitarr(3) = bitarr(8)
            rbitarr(2) = bitarr(7)
            rbitarr(1) = bitarr(6)
            rbitarr(0) = bitarr(5)
        End If

        If which = "B" Then
            rbitarr(4) = bitarr(4)
            rbitarr(3) = bitarr(3)
            rbitarr(2) = bitarr(2)
            rbitarr(1) = bitarr(1)
            rbitarr(0) = bitarr(0)
        End If

        Return bits_to_byte(rbitarr)


    End Function


    ''' <summary>
    ''' Splits a 16-bit value into b0 (bits 0 to 7) and b1 (bits 8 to 15). The encoder writes b0
    ''' first, which gives the little-endian order DDS stores. Example: 63519 (&amp;HF81F) gives
    ''' b0=31 (&amp;H1F) and b1=248 (&amp;HF8). As with color16_to_color_byte, a negative input
    ''' gives 0 in both bytes, and 65535 or more gives 255 in both.
    ''' </summary>
    Public Function integer_to_shortbytes(ByVal innum As Integer) As Sbytes
        Dim bitarr0(7) As Boolean
        Dim bitarr1(7) As Boolean
        Dim l As Integer = innum
        ReDim bitarr0(7)
        ReDim bitarr1(7)

        If l >= 32768 Then
            bitarr1(7) = True
            l = l - 32768
        End If

        If l >= 16384 Then
            bitarr1(6) = True
            l = l - 16384
        End If

        If l >= 8192 Then
            bitarr1(5) = True
            l = l - 8192
        End If

        If l >= 4096 Then
            bitarr1(4) = True
            l = l - 4096
        End If

        If l >= 2048 Then
            bitarr1(3) = True
            l = l - 2048
        End If

        If l >= 1024 Then
            bitarr1(2) = True
            l = l - 1024
        End If

        If l >= 512 Then
            bitarr1(1) = True
            l = l - 512
        End If

        ' Bit 8 is bit 0 of the high byte, so index n of bitarr1 holds bit n+8 of the input.
        If l >= 256 Then
            bitarr1(0) = True
            l = l - 256
        End If

        If l >= 128 Then
            bitarr0(7) = True
            l = l - 128
        End If

        If l >= 64 Then
            bitarr0(6) = True
            l = l - 64
        End If

        If l >= 32 Then
            bitarr0(5) = True
            l = l - 32
        End If

        If l >= 16 Then
            bitarr0(4) = True
            l = l - 16
        End If

        If l >= 8 Then
            bitarr0(3) = True
            l = l - 8
        End If

        If l >= 4 Then
            bitarr0(2) = True
            l = l - 4
        End If

        If l >= 2 Then
            bitarr0(1) = True
            l = l - 2
        End If

        If l >= 1 Then
            bitarr0(0) = True
            l = l - 1
        End If

        Dim si As Sbytes
        si.b0 = bits_to_byte(bitarr0)
        si.b1 = bits_to_byte(bitarr1)
        Return si

    End Function

    ''' <summary>
    ''' Packs four 4-bit values into two bytes. innum1 goes into the low nibble of b0 and innum2
    ''' into its high nibble; innum3 and innum4 fill b1 the same way. Each value is tested against
    ''' only four weights, so anything from 15 up comes out as 15: for 16, every test passes and 1
    ''' is left over. Nothing above bit 3 can spill into the neighbouring nibble. Example: 15, 0, 8,
    ''' 1 gives b0=15 (&amp;H0F) and b1=24 (&amp;H18).
    ''' </summary>
    Public Function a4_to_shortbytes(ByVal innum1 As Byte, ByVal innum2 As Byte, ByVal innum3 As Byte, ByVal innum4 As Byte) As Sbytes
        Dim bitarr0(7) As Boolean
        Dim bitarr1(7) As Boolean
        Dim l1 As Byte = innum1
        Dim l2 As Byte = innum2
        Dim l3 As Byte = innum3
        Dim l4 As Byte = innum4
        ReDim bitarr0(7)
        ReDim bitarr1(7)


        If l1 >= 8 Then
            bitarr0(3) = True
            l1 = l1 - 8
        End If

        If l1 >= 4 Then
            bitarr0(2) = True
            l1 = l1 - 4
        End If

        If l1 >= 2 Then
            bitarr0(1) = True
            l1 = l1 - 2
        End If

        If l1 >= 1 Then
            bitarr0(0) = True
            l1 = l1 - 1
        End If

        If l2 >= 8 Then
            ' The second value goes into bits 4 to 7, whose weights run from 16 to 128, so a value
            ' v adds v × 16 to the byte.
            bitarr0(7) = True
            l2 = l2 - 8
        End If

        If l2 >= 4 Then
            bitarr0(6) = True
            l2 = l2 - 4
        End If

        If l2 >= 2 Then
            bitarr0(5) = True
            l2 = l2 - 2
        End If

        If l2 >= 1 Then
            bitarr0(4) = True
            l2 = l2 - 1
        End If


        If l3 >= 8 Then
            bitarr1(3) = True
            l3 = l3 - 8
        End If

        If l3 >= 4 Then
            bitarr1(2) = True
            l3 = l3 - 4
        End If

        If l3 >= 2 Then
            bitarr1(1) = True
            l3 = l3 - 2
        End If

        If l3 >= 1 Then
            bitarr1(0) = True
            l3 = l3 - 1
        End If

        If l4 >= 8 Then
            bitarr1(7) = True
            l4 = l4 - 8
        End If

        If l4 >= 4 Then
            bitarr1(6) = True
            l4 = l4 - 4
        End If

        If l4 >= 2 Then
            bitarr1(5) = True
            l4 = l4 - 2
        End If

        If l4 >= 1 Then
            bitarr1(4) = True
            l4 = l4 - 1
        End If

        Dim si As Sbytes
        si.b0 = bits_to_byte(bitarr0)
        si.b1 = bits_to_byte(bitarr1)
        Return si


    End Function


  
    ''' <summary>
    ''' Sums a Boolean array into a number, with element n weighing 2^n, giving a result from 0 to
    ''' 65535. The assignment below makes bitarr refer to the caller's array rather than copying
    ''' into the local one. The caller's array therefore needs at least 16 elements, or the reads
    ''' throw IndexOutOfRangeException. Elements past index 15 are ignored.
    ''' </summary>
    Function bits_to_short(ByVal inbitarr() As Boolean) As Integer
        Dim bitarr(15) As Boolean

        ReDim bitarr(15)

        bitarr = inbitarr
        Dim sum As Integer = 0
        If bitarr(0) = True Then sum = sum + 1
        If bitarr(1) = True Then sum = sum + 2
        If bitarr(2) = True Then sum = sum + 4
        If bitarr(3) = True Then sum = sum + 8
        If bitarr(4) = True Then sum = sum + 16
        If bitarr(5) = True Then sum = sum + 32
        If bitarr(6) = True Then sum = sum + 64
        If bitarr(7) = True Then sum = sum + 128
        If bitarr(8) = True Then sum = sum + 256
        If bitarr(9) = True Then sum = sum + 512
        If bitarr(10) = True Then sum = sum + 1024
        If bitarr(11) = True Then sum = sum + 2048
        If bitarr(12) = True Then sum = sum + 4096
        If bitarr(13) = True Then sum = sum + 8192
        If bitarr(14) = True Then sum = sum + 16384
        If bitarr(15) = True Then sum = sum + 32768


        Return sum

    End Function


    ''' <summary>
    ''' Does the same summing for eight elements. The weights total 255, so the Byte sum cannot
    ''' overflow. The caller's array is read directly and needs at least eight elements; any extra
    ''' elements are ignored. Every array passed in from this class has exactly eight.
    ''' </summary>
    Function bits_to_byte(ByVal inbitarr() As Boolean) As Byte
        Dim bitarr(7) As Boolean
        ReDim bitarr(7)
        bitarr = inbitarr
        Dim sum As Byte = 0
        If bitarr(0) = True Then sum = sum + 1
        If bitarr(1) = True Then sum = sum + 2
        If bitarr(2) = True Then sum = sum + 4
        If bitarr(3) = True Then sum = sum + 8
        If bitarr(4) = True Then sum = sum + 16
        If bitarr(5) = True Then sum = sum + 32
        If bitarr(6) = True Then sum = sum + 64
        If bitarr(7) = True Then sum = sum + 128
        Return sum
    End Function


    ''' <summary>
    ''' Writes bmp as a DDS file: the 128-byte header ("DDS ", then 124 bytes with fourCC DXT3, width and
    ''' height), then one 16-byte DXT3 block for each 4x4 block of pixels, block rows from the top. A
    ''' block holds the 4-bit alpha of its 16 pixels, two RGB565 end colours taken from its own pixels,
    ''' and for each pixel a 2-bit index to the nearest of the four colours between them. The alpha
    ''' is read from bmp itself, which already carries it; alphabmp is the unflipped source of it.
    ''' </summary>
    Public Sub SaveDXT3asXBMP(ByVal bmp As Bitmap, ByVal alphabmp As Bitmap, ByVal filename As String)
        ' FileMode.Create replaces any existing file. BinaryWriter writes each Integer argument,
        ' including literals such as 124, as four little-endian bytes. Giving a literal a
        ' different type would change its width and shift the whole header layout.
        Dim bw As New IO.BinaryWriter(New IO.FileStream(filename, IO.FileMode.Create))
        Dim i, j, k, row, col, bx, by, idx, dist, best As Integer
        Dim c0, c1 As Integer
        Dim sb As Sbytes
        Dim px(15) As Color
        Dim pal(3) As Color

        'Header: size, flags (caps, height, width, pixel format, linear size), height, width,
        'linear size, depth, mip count and 11 reserved; pixel format (size, FOURCC flag, "DXT3",
        'five unused); caps (texture), caps2 to caps4 and a reserved one.
        bw.Write(System.Text.Encoding.ASCII.GetBytes("DDS "))
        bw.Write(124)
        ' &H81007 is the sum of the caps (1), height (2), width (4), pixel format (&H1000) and
        ' linear size (&H80000) flags.
        bw.Write(&H81007)
        bw.Write(bmp.Height)
        bw.Write(bmp.Width)
        ' The linear size is the byte count of the block data: one 16-byte block per 4x4 pixels,
        ' which equals width × height. For example, 256 × 128 gives 2048 blocks and 32768 bytes.
        bw.Write(bmp.Width * bmp.Height)
        ' These thirteen four-byte zeros bring the file to offset 76, where the 32-byte pixel
        ' format begins.
        For i = 1 To 13
            bw.Write(0)
        Next
        bw.Write(32)
        bw.Write(4)
        bw.Write(System.Text.Encoding.ASCII.GetBytes("DXT3"))
        For i = 1 To 5
            bw.Write(0)
        Next
        ' After the pixel format the file is at offset 108. The caps value and the four zeros
        ' after it end the header at offset 128, where the block data begins.
        bw.Write(&H1000)
        For i = 1 To 4
            bw.Write(0)
        Next

        ' Only whole 4x4 blocks are encoded. If the height or width is not a multiple of 4, the
        ' last 1 to 3 rows or columns are skipped, and a side shorter than 4 pixels yields no
        ' blocks at all. Within a block row, blocks are written left to right.
        For by = 0 To bmp.Height - 4 Step 4
            For bx = 0 To bmp.Width - 4 Step 4
                For i = 0 To 15
                    ' px holds the block row by row: px(i) is column i Mod 4 of row i \ 4, so
                    ' px(6) is the pixel at (bx+2, by+1).
                    px(i) = bmp.GetPixel(bx + (i Mod 4), by + (i \ 4))
                Next
                'Explicit alpha: two bytes a row, the first pixel in the low nibble...
                For row = 0 To 3
                    ' Each pixel's alpha passes through c_alphato4 first, and a4_to_shortbytes
                    ' keeps at most four bits of it, capped at 15. Pixels 0 and 1 of the row share
                    ' the first byte and pixels 2 and 3 the second. A row that reduces to 15, 0,
                    ' 15, 0 writes &H0F and then &H0F.
                    sb = a4_to_shortbytes(c_alphato4(px(row * 4).A), c_alphato4(px(row * 4 + 1).A), c_alphato4(px(row * 4 + 2).A), c_alphato4(px(row * 4 + 3).A))
                    bw.Write(sb.b0)
                    bw.Write(sb.b1)
                Next
                'End colours: the two pixels of the block farthest apart...
                best = -1
                For i = 0 To 15
                    ' Starting j at i covers each unordered pair once, plus each pixel paired with
                    ' itself.
                    For j = i To 15
                        dist = color_distance(px(i), px(j))
                        If dist > best Then
                            best = dist
                            ' Distances are measured on the full 8-bit colours, but the stored end
                            ' colours are the c_rgbto16 results, which color16_to_color reads as
                            ' RGB565.
                            c0 = c_rgbto16(px(i).R, px(i).G, px(i).B)
                            c1 = c_rgbto16(px(j).R, px(j).G, px(j).B)
                        End If
                    Next
                Next
                'The larger colour first keeps every decoder in four-colour mode...
                If c0 < c1 Then
                    ' k is not in use yet and serves as the swap temporary; the index loop below
                    ' reassigns it. When c0 equals c1, no swap happens.
                    k = c0
                    c0 = c1
                    c1 = k
                End If
                ' The palette is built from the stored 16-bit values rather than the original
                ' pixels. Indices are therefore chosen against the colours the block will decode
                ' to, apart from any decoder's own rounding.
                pal(0) = color16_to_color(c0)
                pal(1) = color16_to_color(c1)
                ' The arithmetic runs in Integer, so sums up to 765 cannot overflow Byte, and \
                ' truncates the result. With end reds of 255 and 0, pal(2).R is 170 and pal(3).R
                ' is 85. The alpha of both interpolated colours is 255, which color_distance
                ' ignores.
                pal(2) = Color.FromArgb((2 * CInt(pal(0).R) + pal(1).R) \ 3, (2 * CInt(pal(0).G) + pal(1).G) \ 3, (2 * CInt(pal(0).B) + pal(1).B) \ 3)
                pal(3) = Color.FromArgb((CInt(pal(0).R) + 2 * pal(1).R) \ 3, (CInt(pal(0).G) + 2 * pal(1).G) \ 3, (CInt(pal(0).B) + 2 * pal(1).B) \ 3)
                ' Each end colour is written low byte first: c0 = &HF81F writes 31 and then 248.
                sb = integer_to_shortbytes(c0)
                bw.Write(sb.b0)
                bw.Write(sb.b1)
                sb = integer_to_shortbytes(c1)
                bw.Write(sb.b0)
                bw.Write(sb.b1)
                'Indices: one byte a row, the first pixel in the lowest two bits...
                For row = 0 To 3
                    idx = 0
                    For col = 0 To 3
                        ' Starting at 0 with a strict comparison picks the lowest palette index
                        ' when several entries are equally near. In a uniform block all four
                        ' entries are equal, so every index is 0.
                        best = 0
                        For k = 1 To 3
                            If color_distance(px(row * 4 + col), pal(k)) < color_distance(px(row * 4 + col), pal(best)) Then best = k
                        Next
                        ' The index for column col lands in bits 2·col and 2·col+1. Indices 0, 1,
                        ' 2, 3 across a row give 0 + 4 + 32 + 192 = 228. 4 ^ col is a Double, but
                        ' its values are exact powers of four, and a row never exceeds 255, so
                        ' CByte below cannot overflow.
                        idx = idx + best * (4 ^ col)
                    Next
                    bw.Write(CByte(idx))
                Next
            Next
        Next
        ' Closing the writer also closes its FileStream, which flushes the last blocks to the
        ' file.
        bw.Close()
    End Sub

    ''' <summary>
    ''' Returns the squared RGB distance, ignoring alpha. CInt on the first operand makes each
    ''' subtraction an Integer operation; a Byte minus a Byte would throw when the result is
    ''' negative. ^ yields a Double, and the sum, at most 3 × 255² = 195075, is converted back to
    ''' Integer on return.
    ''' </summary>
    Private Function color_distance(ByVal a As Color, ByVal b As Color) As Integer
        Return (CInt(a.R) - b.R) ^ 2 + (CInt(a.G) - b.G) ^ 2 + (CInt(a.B) - b.B) ^ 2
    End Function

    ''' <summary>
    ''' Widens an RGB565 colour to 8 bits a channel, repeating the top bits in the low ones.
    ''' </summary>
    Private Function color16_to_color(ByVal incolor As Integer) As Color
        Dim r As Integer = color16_to_color_byte("R", incolor)
        Dim g As Integer = color16_to_color_byte("G", incolor)
        Dim b As Integer = color16_to_color_byte("B", incolor)
        ' Examples: r=16 gives 16×8 + 16\4 = 132, r=31 gives 248 + 7 = 255, and g=63 gives 252 + 3
        ' = 255. Zero stays 0, so the full 0 to 255 range is reached at both ends.
        Return Color.FromArgb(r * 8 + r \ 4, g * 4 + g \ 16, b * 8 + b \ 4)
    End Function

    ''' <summary>
    ''' Paths here are built with "\". File and folder calls accept that under Mono with
    ''' MONO_IOMAP=all, but System.Drawing does not, so each image load and save passes its path
    ''' through this to use the system's own separator.
    ''' </summary>
    Friend Shared Function drawing_path(ByVal path As String) As String
        ' On Windows the separator is already \, so the path comes back unchanged. Forward slashes
        ' already in the path are left as they are.
        Return path.Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function

End Class
