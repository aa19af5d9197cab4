' Stands in for the MRD2 reader: its setup registers and one transponder of each kind in its
' field. Answer takes a request payload (the bytes between LEN and BCC) and returns the reply
' payload, computed from the request and the state kept here; Nothing means no reply.
Public Class MRD2Reader

    Private Regs As New Dictionary(Of Byte, Byte())     ' 83h registers; the stored length is the reply length
    Private CTrim As Integer                            ' last C-trim value from 80 03 36 TT
    Private SrData As Byte                              ' last byte sent with E1 (External SR loop-back)
    Private Id(9) As Byte                               ' RO / R/W / OTP / HDX+ AID memory: CRC(2) + ID(8)
    Private Uid() As Byte = {&H12, &H34, &H56, &H78, &H9A, &HBC}
    Private Config() As Byte = {&H0, &H0}
    Private Trim As Byte
    Private Blocks(255 * 4 + 3) As Byte, BlockLocked(255) As Boolean  ' HDX+ 32-bit blocks
    Private Pages(255 * 10 + 9) As Byte, PageLocked(255) As Boolean   ' MPT 80-bit pages
    Private Bank3(12 * 8 + 7) As Byte, Lock3(12) As Boolean           ' DST-AES bank 3: 13 pages x 8 bytes
    Private Bank7(31 * 4 + 3) As Byte, Lock7(31) As Boolean           ' DST-AES bank 7: 32 pages x 4 bytes
    Private LastData() As Byte = {}

    Sub New()
        Regs(&H0) = {2, 7}                                      ' firmware V2.07
        Regs(&H1) = {1, 2}                                      ' protocol
        Regs(&H2) = {2, 1}                                      ' hardware
        Regs(&H3) = {&H20, &H12, 0, 0, &HA, &HBC, &HD, &HEF}    ' serial number
        Regs(&H4) = W(200, 300, 300, 200)                       ' PWM toffL tonL toffH tonH, µs
        Regs(&H6) = W(180, 320, 320, 180)
        Regs(&H8) = W(150, 250, 250, 150)
        Regs(&HA) = W(500, 250, 130, 120, 130, 250, 400, 300)   ' BLC SOF, low, high, EOF, µs
        Regs(&HC) = W(500, 250, 130, 120, 130, 250, 400, 300)
        Regs(&H11) = W(50)                                      ' power burst 1, ms
        Regs(&H13) = W(20)
        Regs(&HF0) = Text.Encoding.ASCII.GetBytes("Feb 03 2012 - 14:27:09")
        For Each r As Byte In {&H20, &H21, &H23, &H24}          ' CRC / BCC switches on
            Regs(r) = {1}
        Next
        For Each r As Byte In {&H25, &H40, &H46, &H47, &H48, &H49, &H4A, &H4B, &H4C, &H4D}
            Regs(r) = {0}
        Next
        Regs(&H45) = {50}                                       ' OKT signal, ms
        SetId({&H1, &H23, &H45, &H67, &H89, &HAB, &HCD, &HEF})
    End Sub

    Public Function Answer(ByVal p() As Byte) As Byte()
        If p.Length = 0 Then Return Nothing
        Try
            Select Case p(0)
                Case &H83 : Return Setup(p)
                Case &H80 To &H82 : Return Ecm(p)
            End Select
            ' Bit sequence frames carry bit 7 in both command bytes, Legacy LMP frames do not in CMD2.
            If (p(0) And &H80) <> 0 AndAlso p.Length > 1 AndAlso (p(1) And &H80) <> 0 Then Return Bsp(p)
            Return Legacy(p)
        Catch ex As Exception                                   ' frame too short for its command
            Return {&H9, 0}                                     ' host to reader error: parameter error
        End Try
    End Function

    Private Function Setup(ByVal p() As Byte) As Byte()
        Dim d = p.Skip(2).ToArray()
        Select Case p(1)
            Case &H41                                           ' low-bit frequency in Hz, MSB first
                Dim f = LowBitFrequency()
                Return {f >> 16, (f >> 8) And 255, f And 255}
            Case &HE0, &HE3 : Return d                          ' External SR: loop-back
            Case &HE1 : SrData = d(0) : Return {SrData}
            Case &HE2 : Return {SrData}
        End Select
        If Not Regs.ContainsKey(p(1)) Then Return {}
        ' A value of the register's own length writes it (a lone FF asks for a read).
        If d.Length = Regs(p(1)).Length AndAlso Not (d.Length = 1 AndAlso d(0) = &HFF) Then
            Regs(p(1)) = d
            Return {1}
        End If
        Return Regs(p(1))
    End Function

    ''' <summary>Each C-trim step adds capacitance: the low bit falls by 8/3 Hz a step, so the
    ''' C-trim search (keep a bit while within 100 Hz of trim 0) ends on 37 = 25h.</summary>
    Private Function LowBitFrequency() As Integer
        Return 134200 - CTrim * 8 \ 3
    End Function

    Private Function Ecm(ByVal p() As Byte) As Byte()
        Dim dev = p(1) And &H3F, cmd = p(2)
        Dim a = p.Skip(3).ToArray(), s2 As Byte = 0, data() As Byte = {}
        If dev = &H2F Then Return Cat({0, &H80}, LastData)     ' repeat last response as raw data
        If cmd = &H36 Then CTrim = a(0) : Return {0, 0}
        Select Case dev
            Case 0, 1, &H11                                     ' RO, R/W, OTP
                If cmd = &H11 And dev <> 0 Then
                    Id = a.Skip(2).Take(10).ToArray()           ' after keyword and password
                ElseIf cmd = &H15 And dev <> 0 Then
                    SetId(a.Skip(2).Take(8).ToArray())
                ElseIf cmd <> 0 Then
                    Return {3, 0}                               ' unknown command
                End If
                data = Id
            Case 2                                              ' MPT: page number, then data
                Dim pg = If(a.Length > 0, a(0), 1)
                If cmd = &H11 Or cmd = &H15 Then
                    If PageLocked(pg) Then
                        s2 = &H11
                    ElseIf cmd = &H11 Then
                        Array.Copy(a, 1, Pages, pg * 10, 10)
                    Else
                        Array.Copy(Cat(Crc(a.Skip(1).Take(8), 0), a.Skip(1).Take(8).ToArray()), 0, Pages, pg * 10, 10)
                    End If
                ElseIf cmd = &H20 Then
                    PageLocked(pg) = True
                ElseIf cmd > 1 Then
                    Return {3, 0}
                End If
                data = Cat(Pages.Skip(pg * 10).Take(10).ToArray(), {pg})
            Case 3, 4                                           ' HDX+
                If cmd = 2 Or cmd = 4 Or cmd = &H12 Or cmd = &H14 Or cmd = &H22 Then
                    If Not a.Take(6).SequenceEqual(Uid) Then Return {&H20, 0}   ' selected tag absent
                    a = a.Skip(6).ToArray()
                    cmd = If(cmd = &H22, &H20, cmd - 1)
                End If
                Select Case cmd
                    Case 0 : data = Id
                    Case 1 : data = Blocks.Skip(a(0) * 4).Take(4).ToArray()
                    Case 3 : data = Blocks.Skip(a(0) * 4).Take(8).ToArray()
                    Case 5 : data = Uid
                    Case 6 : data = Config
                    Case &H11, &H13                             ' program one / two blocks
                        For n = 0 To If(cmd = &H11, 0, 1)
                            If BlockLocked(a(0) + n) Then
                                s2 = &H11
                            Else
                                Array.Copy(a, 1 + n * 4, Blocks, (a(0) + n) * 4, 4)
                            End If
                        Next
                    Case &H16 : Config = a.Take(2).ToArray() : data = Config
                    Case &H17 : SetId(a.Take(8).ToArray()) : data = Id
                    Case &H18 : Id = a.Take(10).ToArray() : data = Id
                    Case &H19 : Trim = a(0) : data = {Trim}
                    Case &H20 : BlockLocked(a(0)) = True
                    Case &H37
                    Case Else : Return {3, 0}
                End Select
            Case Else
                Return {5, 0}                                   ' unknown device
        End Select
        LastData = data
        If (p(1) And &H40) <> 0 Then                           ' low-bit frequency + raw data
            Dim f = LowBitFrequency()
            Return Cat({0, &H90, f >> 16, (f >> 8) And 255, f And 255}, data)
        End If
        Return Cat({0, If((p(1) And &H80) <> 0, &H80, s2)}, data)
    End Function

    ''' <summary>Legacy LMP: the R/W transponder answers with start byte, DBCC and FBCC ok
    ''' (status 1Dh) and its memory; mode 3 asks for the software version instead.</summary>
    Private Function Legacy(ByVal p() As Byte) As Byte()
        If (p(0) And 3) = 3 Then Return Cat({&H20}, Regs(0))
        Return Cat({&H1D}, Id)
    End Function

    ''' <summary>Bit sequence: CMD1 CMD2 CMD3 [PB1 2] [PB2 2] [NBITS data] NRX. The downlink is
    ''' taken as a DST-AES frame; without one the R/W transponder answers the charge with its
    ''' memory. The reply is NRX raw bytes (S2 = 80h).</summary>
    Private Function Bsp(ByVal p() As Byte) As Byte()
        Dim i = 3 + If((p(0) And &H8) <> 0, 2, 0) + If((p(0) And &H20) <> 0, 2, 0)
        Dim dl() As Byte = {}
        If (p(0) And &H40) <> 0 Then
            dl = p.Skip(i + 1).Take((p(i) + 7) \ 8).ToArray()
            i += 1 + dl.Length
        End If
        Dim up = If(dl.Length = 0, Id, DstAes(dl))
        If up Is Nothing Then Return {&H20, 0}                  ' no transponder answered
        ' NRX FF (no count given) takes the uplink as it is; no count pads past one frame's 255 bytes.
        If p(i) <> &HFF Then ReDim Preserve up(Math.Min(p(i), 253) - 1)
        Return Cat({0, &H80}, up)
    End Function

    ''' <summary>Downlink ADDR PAGE [data | lock byte] [CRC lo hi], ADDR = 80h | bank &lt;&lt; 4 | op
    ''' (0 read, 1 program, 2 lock). Uplink 7E KEY DATA ADR' PAGE CRC, ADR' low nibble bit 0 ok,
    ''' bit 1 page locked, bit 2 LF off.</summary>
    Private Function DstAes(ByVal d() As Byte) As Byte()
        If d.Length < 2 Then Return Nothing
        Dim bank = (d(0) >> 4) And 7, op = d(0) And &HF, pg = d(1)
        If (d(0) And &H80) = 0 Or (bank <> 3 And bank <> 7) Or op > 2 Then Return Nothing
        Dim size = If(bank = 3, 8, 4)
        Dim mem = If(bank = 3, Bank3, Bank7), locks = If(bank = 3, Lock3, Lock7)
        Dim n = If(op = 1, size, If(op = 2, 1, 0))
        If pg >= locks.Length Or d.Length <> 2 + n + If(op = 0, 0, 2) Then Return Nothing
        Dim status = 0
        If op = 0 OrElse Crc(d.Take(2 + n), &H3791).SequenceEqual(d.Skip(2 + n)) Then
            If op = 1 And Not locks(pg) Then Array.Copy(d, 2, mem, pg * size, size)
            If op = 2 Then
                If (d(2) And 1) <> 0 Then locks(pg) = True
                If (d(2) And 2) <> 0 Then status = 4
            End If
            status = status Or 1 Or If(locks(pg), 2, 0)
        End If
        Dim up = Cat({1}, mem.Skip(pg * size).Take(size).ToArray(), {&H80 Or (bank << 4) Or status, pg})
        Return Cat({&H7E}, up, Crc(up, &H3791))
    End Function

    ''' <summary>CRC-16, polynomial 8408h reflected, low byte first: start 0 for the HDX / R/W ID
    ''' CRC, 3791h for DST-AES (as Utility.Calc_HDX_CRC_16 / Calc_DSTAES_CRC_16).</summary>
    Private Shared Function Crc(ByVal data As IEnumerable(Of Byte), ByVal start As Integer) As Byte()
        Dim c = start
        For Each b In data
            c = c Xor b
            For k = 1 To 8
                c = If((c And 1) <> 0, (c >> 1) Xor &H8408, c >> 1)
            Next
        Next
        Return {c And 255, c >> 8}
    End Function

    Private Sub SetId(ByVal id8() As Byte)
        Id = Cat(Crc(id8, 0), id8)
    End Sub

    Private Shared Function W(ParamArray v() As Integer) As Byte()
        Return v.SelectMany(Function(x) New Byte() {x >> 8, x And 255}).ToArray()
    End Function

    Private Shared Function Cat(ParamArray parts()() As Byte) As Byte()
        Return parts.SelectMany(Function(x) x).ToArray()
    End Function

End Class
