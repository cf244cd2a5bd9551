' Decodes raw device reply buffers into arrays of Double for this MDI parent form and forwards
' incoming serial bytes to the Modbus receive handler. Each decoder handles one fixed byte layout.
' A write cursor g moves one slot per decoded value, so a value's slot depends on how many values
' were decoded before it. Two-byte values are big-endian. Four-byte values are stored low word
' first. Signed readings come from a round trip through Hex and Convert.ToInt16 or ToInt32, while
' unsigned four-byte readings go through UInt64 and Convert.ToUInt32.
Imports System.IO.Ports
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    'DKG 409 yeni
    Function Oku_DKG409(ByVal dataArr() As Byte) As Double()
        ' Fills slots 0-62 of a 64-slot result; slot 63 is never written and stays 0. There is no
        ' Try block, so a buffer shorter than 192 bytes throws IndexOutOfRangeException to the
        ' caller.
        Dim sonuc(63) As Double
        ' Write cursor for sonuc. Changing the range of any loop shifts the slot of every value
        ' decoded after it.
        Dim g As Integer = 0
        Dim a As Int32 = 0
        Dim k As Integer
        '2 byte
        For k = 0 To 42 Step 2
            ' Bytes 0-43 give 22 big-endian unsigned values in slots 0-21. For example, bytes 0x59
            ' 0xE7 give 89*256 + 231 = 23015.
            sonuc(g) = dataArr(k) * 256 + dataArr(k + 1)
            sonuc(g) = sonuc(g) * 1
            ' Slots 0-16 get the 0.01 scale, e.g. raw 23015 becomes 230.15; Deger_Ata_409 scales
            ' slot 0 back by 100. Slots 17-21 stay raw.
            If g < 17 Then sonuc(g) = sonuc(g) * 0.01
            g = g + 1
        Next
        '4 byte
        For k = 44 To 92 Step 4            'Tahmini
            ' Four-byte values arrive low word first: bytes k, k+1 form the low word and k+2, k+3
            ' the high word. For example, bytes 00 01 00 02 give 2*65536 + 1 = 131073. The sum is
            ' read as signed, so FF FF FF FF gives -1.
            a = Convert.ToInt32(Hex(dataArr(k + 2) * Convert.ToUInt32(16777216) + dataArr(k + 3) * (65536) + dataArr(k) * (256) + dataArr(k + 1)), 16)
            ' Fills slots 22-34 in tenths from bytes 44-95, so a raw -1 becomes -0.1.
            sonuc(g) = a * 0.1
            g = g + 1
        Next
        'Kümülatif 2
        Dim enerji As String
        ' Bytes 96-127 give 8 values in slots 35-42, in the same low-word-first order as above,
        ' with the terms added in another order. Hex of the Double gives up to eight hex digits,
        ' and Convert.ToInt32 in base 16 reads them as two's complement, so a sum of 4294967295
        ' becomes -1 and then -0.1.
        For k = 96 To 124 Step 4            'Kümülatif 2
            sonuc(g) = dataArr(k) * Convert.ToUInt32(256)
            sonuc(g) = sonuc(g) + dataArr(k + 1)
            sonuc(g) = sonuc(g) + dataArr(k + 2) * Convert.ToUInt32(16777216)
            sonuc(g) = sonuc(g) + dataArr(k + 3) * Convert.ToUInt32(65536)
            enerji = Hex(sonuc(g))
            sonuc(g) = Convert.ToInt32(enerji, 16)
            sonuc(g) = sonuc(g) * 0.1
            g = g + 1
        Next
        'Toplam 2
        Dim toplam As String
        ' Bytes 128-135 fill slots 43-46. Parsing four hex digits with Convert.ToInt16 makes the
        ' value signed, so bytes FF FE give 65534, then "FFFE", then -2, then -0.002.
        For k = 128 To 134 Step 2
            sonuc(g) = dataArr(k) * Convert.ToUInt16(256)
            sonuc(g) = sonuc(g) + dataArr(k + 1)
            toplam = Hex(sonuc(g))
            sonuc(g) = Convert.ToInt16(toplam, 16)
            sonuc(g) = sonuc(g) * 0.001
            g = g + 1
        Next
        ' 0.1 A      136
        ' 0.1 A      138
        sonuc(g) = dataArr(136) * 256 + dataArr(137)
        sonuc(g) = sonuc(g) * 0.01
        g = g + 1
        For k = 138 To 166 Step 4
            ' With no Hex round trip, these low-word-first values stay unsigned, up to 4294967295.
            ' They fill slots 48-55 from bytes 138-169.
            sonuc(g) = dataArr(k + 2) * Convert.ToUInt32(16777216) + dataArr(k + 3) * (65536) + dataArr(k) * (256) + dataArr(k + 1)
            ' Only k = 138, 142, 146 and 150 are scaled, so slots 48-51 hold tenths and slots
            ' 52-55 hold raw counts.
            If k < 154 Then sonuc(g) = sonuc(g) * 0.1
            g = g + 1
        Next
        ' Slot 56, from bytes 170-171 in hundredths.
        sonuc(g) = (dataArr(170) * 256 + dataArr(171)) * 0.01
        g = g + 1
        ' Slots 57-60 are unsigned low-word-first values in tenths, from bytes 172-187.
        For k = 172 To 184 Step 4
            sonuc(g) = dataArr(k + 2) * Convert.ToUInt32(16777216) + dataArr(k + 3) * (65536) + dataArr(k) * (256) + dataArr(k + 1)
            sonuc(g) = sonuc(g) * 0.1
            g = g + 1
        Next
        ' Slot 61 is raw and slot 62 is in hundredths, ending the fill at index 62.
        sonuc(g) = dataArr(188) * 256 + dataArr(189)
        g = g + 1
        sonuc(g) = dataArr(190) * 256 + dataArr(191)
        sonuc(g) = sonuc(g) * 0.01
        g = g + 1
        Return sonuc

    End Function


    'DK-40
    Function OKU_DK40(ByVal dataArr() As Byte) As Double()
        Dim g As Integer = 0
        Try
            ' Fills all 33 slots, 0-32, and reads offsets up to byte 435, so the buffer must hold
            ' at least 436 bytes. Any exception, including one from a shorter buffer, returns
            ' addArr instead of the partly filled array.
            Dim sonuc(32) As Double

            Dim k As Integer
            Dim j As Integer = 0

            '2 byte unsigned  0-15 (0-13
            For k = 0 To 14 Step 2
                ' Slots 0-7 come from bytes 0-15 as big-endian unsigned values. Only slots 0 and 7
                ' are scaled to tenths.
                sonuc(g) = dataArr(k) * 256 + dataArr(k + 1)
                If g = 0 Or g = 7 Then sonuc(g) = sonuc(g) * 0.1
                g = g + 1
            Next
            '2 byte unsigned lineNr 16-25 
            For k = 16 To 20 Step 2
                ' Slots 8-10 are made signed through Hex and ToInt16. For example, 0xFF 0x9C gives
                ' 65436, then "FF9C", then -100.
                sonuc(g) = dataArr(k) * Convert.ToUInt16(256) + dataArr(k + 1)
                Dim V As String = Hex(sonuc(g))
                sonuc(g) = Convert.ToInt16(V, 16)
                g = g + 1
            Next

            '2 byte unsigned lineNr 22
            sonuc(g) = dataArr(22) * 256 + dataArr(23)
            sonuc(g) = sonuc(g) * 0.1
            g = g + 1


            '4byte 24-41
            For k = 24 To 40 Step 4            'Kümülatif 2
                ' Slots 12-16 come from bytes 24-43, low word first. The Hex and ToInt32 step
                ' makes them signed, and they are then scaled to tenths.
                sonuc(g) = dataArr(k) * Convert.ToUInt32(256)
                sonuc(g) = sonuc(g) + dataArr(k + 1)
                sonuc(g) = sonuc(g) + dataArr(k + 2) * Convert.ToUInt32(16777216)
                sonuc(g) = sonuc(g) + dataArr(k + 3) * Convert.ToUInt32(65536)
                Dim V As String = Hex(sonuc(g))
                sonuc(g) = Convert.ToInt32(V, 16)
                sonuc(g) = sonuc(g) * 0.1
                g = g + 1
            Next
            ' Slots 17-19 come from bytes 44-55. The sum goes through UInt64 and ToUInt32, so it
            ' stays non-negative. For example, bytes 00 00 FF FF give 4294901760, which becomes
            ' 429490176 after scaling.
            For k = 44 To 52 Step 4
                Dim a As Double
                Dim b As Double
                Dim c As Double
                Dim d As Double

                a = dataArr(k + 2) * Convert.ToUInt32(16777216)
                b = dataArr(k + 3) * Convert.ToUInt32(65536)
                c = dataArr(k + 0) * Convert.ToUInt32(256)
                d = dataArr(k + 1)
                Dim v64 As UInt64 = a + b + c + d

                Dim V As String = Hex(v64)
                sonuc(g) = Convert.ToUInt32(V, 16)
                sonuc(g) = sonuc(g) * 0.1
                g = g + 1
            Next

            ' Slots 20-32 each read a fixed, non-sequential offset. Statement order, not byte
            ' offset, decides the slot: slot 23 comes from bytes 264-265, but slot 24 comes from
            ' the earlier bytes 262-263.
            sonuc(g) = dataArr(64) * 256 + dataArr(65)
            g = g + 1
            sonuc(g) = dataArr(66) * 256 + dataArr(67)
            g = g + 1
            sonuc(g) = dataArr(68) * 256 + dataArr(69)
            g = g + 1

            'Dec Min
            sonuc(g) = dataArr(264) * 256 + dataArr(265)
            sonuc(g) = sonuc(g) * 0.1
            g = g + 1

            'Line Frequency
            sonuc(g) = dataArr(262) * 256 + dataArr(263)
            sonuc(g) = sonuc(g) * 0.1
            g = g + 1


            'lineser 384
            sonuc(g) = dataArr(384) * 256 + dataArr(385)
            g = g + 1

            'DC voltage 128
            sonuc(g) = dataArr(128) * 256 + dataArr(129)
            sonuc(g) = sonuc(g) * 0.1
            g = g + 1

            'DC minİmum 124
            sonuc(g) = dataArr(124) * 256 + dataArr(125)
            g = g + 1

            'DC maximum 126
            sonuc(g) = dataArr(126) * 256 + dataArr(127)
            g = g + 1

            'arrow simge
            sonuc(g) = dataArr(434) * 256 + dataArr(435)
            g = g + 1

            'Sılent compressor start count
            sonuc(g) = dataArr(346) * 256 + dataArr(347)
            g = g + 1

            ' Number Manual Fire Sensor Impulses
            sonuc(g) = dataArr(408) * 256 + dataArr(409)
            g = g + 1

            ' Sistemi durum status
            sonuc(g) = dataArr(288) * 256 + dataArr(289)
            g = g + 1

            Return sonuc
        Catch ex As Exception
            ' Callers receive the class member addArr rather than an exception or a partial array.
            Return addArr
        End Try
    End Function

    Function Oku_DKG509(ByVal dataArr() As Byte) As Double()
        ' Fills slots 0-22 of 64, and slots 23-63 stay 0. There is no Try block, so the buffer
        ' needs at least 124 bytes or the exception reaches the caller.
        Dim sonuc(63) As Double
        Dim g As Integer = 0
        Dim k As Integer
        '2 byte
        For k = 0 To 16 Step 2
            ' Slots 0-8 hold raw big-endian values from bytes 0-17.
            sonuc(g) = dataArr(k) * 256 + dataArr(k + 1)
            sonuc(g) = sonuc(g) * 1
            g = g + 1
        Next

        'eski versiyon
        For k = 24 To 38 Step 2
            ' Slots 9-16 come from bytes 24-39. Bytes 18-23 are not read.
            sonuc(g) = dataArr(k) * 256 + dataArr(k + 1)

            If k > 34 Then sonuc(g) = sonuc(g) \ 1
            g = g + 1
        Next

        sonuc(g) = dataArr(84) * 256 + dataArr(85)    'Dec Max 84,85
        ' Slot 17 is scaled up by ten, so a raw 230 becomes 2300.
        sonuc(g) = sonuc(g) * 10
        g = g + 1

        sonuc(g) = dataArr(86) * 256 + dataArr(87)    'Line Frequence
        ' The backslash operator is integer division and drops the fraction, so a raw 503 gives 50
        ' in slot 18, not 50.3.
        sonuc(g) = sonuc(g) \ 10
        g = g + 1

        sonuc(g) = dataArr(88) * 256 + dataArr(89)    'PhaseMin Raw 88,89
        g = g + 1

        sonuc(g) = dataArr(90) * 256 + dataArr(91)    'PhaseMin 90,91
        g = g + 1

        sonuc(g) = dataArr(94) * 256 + dataArr(95)    'dec short 94,95
        ' Slot 21 is also truncated by integer division.
        sonuc(g) = sonuc(g) \ 10
        g = g + 1

        ' Slot 22 holds the single byte at offset 123, from 0 to 255. g is not advanced because
        ' nothing follows.
        sonuc(g) = dataArr(123)

        Return sonuc
    End Function

    'dk-30
    Function OKU_DK30(ByVal dataArr() As Byte) As Double()
        Dim sonuc() As Double
        Dim g As Integer = 0
        ' Slots 0-29 are filled and slots 30-32 stay 0. Every index is relative to dataPos, so
        ' changing dataPos moves the whole 80-byte window that is read.
        sonuc = New Double(32) {}   'dizi 33 eleman
        Dim k As Integer
        Dim dataPos As Integer = 0
        Try
            '2 byte unsigned  0-13 
            sonuc(g) = dataArr(dataPos) * 256 + dataArr(dataPos + 1)
            g = g + 1
            ' Slots 1-2, in tenths.
            For k = dataPos + 2 To dataPos + 4 Step 2
                sonuc(g) = dataArr(k) * 256 + dataArr(k + 1)
                sonuc(g) = sonuc(g) * 0.1
                g = g + 1
            Next

            '2 byte unsigned lineNr 16 - 23 ve 26 - 28

            For k = dataPos + 6 To dataPos + 8 Step 2
                ' Slots 3-4 are signed 16-bit values from bytes 6-9.
                sonuc(g) = dataArr(k) * Convert.ToUInt16(256) + dataArr(k + 1)
                Dim V As String = Hex(sonuc(g))
                sonuc(g) = Convert.ToInt16(V, 16)
                g = g + 1
            Next
            '2 byte unsigned lineNr 24 - 25
            sonuc(g) = dataArr(dataPos + 10) * 256 + dataArr(dataPos + 11)
            g = g + 1
            ' Slot 6 is signed, like slots 3-4.
            sonuc(g) = dataArr(dataPos + 12) * Convert.ToUInt16(256) + dataArr(dataPos + 13)
            Dim V4 As String = Hex(sonuc(g))
            sonuc(g) = Convert.ToInt16(V4, 16)
            g = g + 1

            '2 byte unsigned lineNr 29

            sonuc(g) = dataArr(dataPos + 14) * 256 + dataArr(dataPos + 15)
            sonuc(g) = sonuc(g) * 0.1
            g = g + 1

            '2 byte unsigned lineNr 30 - 37
            For k = dataPos + 16 To dataPos + 28 Step 2
                ' Slots 8-14 are raw values from bytes 16-29. Slots 15-16 follow in tenths.
                sonuc(g) = dataArr(k) * 256 + dataArr(k + 1)
                g = g + 1
            Next

            '2 byte unsigned lineNr 31 ve 33
            For k = dataPos + 30 To dataPos + 32 Step 2
                sonuc(g) = dataArr(k) * 256 + dataArr(k + 1)
                sonuc(g) = sonuc(g) * 0.1
                g = g + 1
            Next

            '4byte unsigned, left to right
            For k = dataPos + 34 To dataPos + 50 Step 4
                ' Slots 17-21 come from bytes 34-53. Because of the ToInt32 parse, a value with
                ' its top bit set comes out negative before the tenths scaling.
                sonuc(g) = dataArr(k) * Convert.ToUInt32(256)
                sonuc(g) = sonuc(g) + dataArr(k + 1)
                sonuc(g) = sonuc(g) + dataArr(k + 2) * Convert.ToUInt32(16777216)
                sonuc(g) = sonuc(g) + dataArr(k + 3) * Convert.ToUInt32(65536)
                Dim V As String = Hex(sonuc(g))
                sonuc(g) = Convert.ToInt32(V, 16)
                sonuc(g) = sonuc(g) * 0.1
                g = g + 1
            Next

            '4byte unsigned, left to right
            For k = dataPos + 54 To dataPos + 62 Step 4
                Dim a As Double
                Dim b As Double
                Dim c As Double
                Dim d As Double
                ' Slots 22-24 come from bytes 54-65, stay unsigned and are scaled to tenths. Bytes
                ' 52-53 are not read.
                a = dataArr(k + 2) * Convert.ToUInt32(16777216)
                b = dataArr(k + 3) * Convert.ToUInt32(65536)
                c = dataArr(k + 0) * Convert.ToUInt32(256)
                d = dataArr(k + 1)
                Dim v64 As UInt64 = a + b + c + d
                Dim V As String = Hex(v64)
                sonuc(g) = Convert.ToUInt32(V, 16)
                sonuc(g) = sonuc(g) * 0.1
                g = g + 1
            Next

            '4byte integer unsigned lineNr 48 - 55
            For k = dataPos + 66 To dataPos + 70 Step 4
                Dim a As Double
                Dim b As Double
                Dim c As Double
                Dim d As Double
                ' Slots 25-26 come from bytes 66-73, unsigned and unscaled.
                a = dataArr(k + 2) * Convert.ToUInt32(16777216)
                b = dataArr(k + 3) * Convert.ToUInt32(65536)
                c = dataArr(k + 0) * Convert.ToUInt32(256)
                d = dataArr(k + 1)
                Dim v64 As UInt64 = a + b + c + d
                Dim V As String = Hex(v64)
                sonuc(g) = Convert.ToUInt32(V, 16)
                g = g + 1
            Next

            '2 byte unsigned  lineNr 56 - 58
            For k = dataPos + 74 To dataPos + 78 Step 2
                ' Slots 27-29 are raw values from bytes 74-79.
                sonuc(g) = dataArr(k) * 256 + dataArr(k + 1)
                g = g + 1
            Next

        Catch ex As Exception
            ' The message appears only when ExpMsgEnable is True. In either case the function
            ' still returns sonuc, and slots not yet reached stay 0.
            If ExpMsgEnable = True Then
                MessageBox.Show("OKU_DK30() -->" & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
        Return sonuc
    End Function

    'DKM 409Pro-AT
    Function Read_DKM409ProAT(ByVal dataArr() As Byte) As Double()
        Dim sonuc() As Double
        Dim g As Integer = 0
        ' Slots 0-29 are filled and slots 30-32 stay 0.
        sonuc = New Double(32) {}   'dizi 33 eleman
        Dim k As Integer
        Dim dataPos As Integer = 0
        Try
            '4byte unsigned, left to right            
            For k = dataPos + 0 To dataPos + 36 Step 4
                Dim a As Double
                Dim b As Double
                Dim c As Double
                Dim d As Double
                ' Slots 0-9 are unsigned, unscaled low-word-first values from bytes 0-39.
                a = dataArr(k + 2) * Convert.ToUInt32(16777216)
                b = dataArr(k + 3) * Convert.ToUInt32(65536)
                c = dataArr(k + 0) * Convert.ToUInt32(256)
                d = dataArr(k + 1)
                Dim v64 As UInt64 = a + b + c + d
                Dim V As String = Hex(v64)
                sonuc(g) = Convert.ToUInt32(V, 16)
                g = g + 1
            Next

            '2 byte integer Analog input 40 - 41
            '4 byte unsigned integer Analog input 42 - 43
            For k = dataPos + 44 To dataPos + 88 Step 4            'Kümülatif 2
                ' Slots 10-21 come from bytes 44-91 and are made signed by the ToInt32 parse.
                sonuc(g) = dataArr(k) * Convert.ToUInt32(256)
                sonuc(g) = sonuc(g) + dataArr(k + 1)
                sonuc(g) = sonuc(g) + dataArr(k + 2) * Convert.ToUInt32(16777216)
                sonuc(g) = sonuc(g) + dataArr(k + 3) * Convert.ToUInt32(65536)
                Dim V As String = Hex(sonuc(g))
                sonuc(g) = Convert.ToInt32(V, 16)
                g = g + 1
            Next

            '2 byte integer Analog input 44 - 48
            For k = dataPos + 88 To dataPos + 94 Step 2
                ' Slots 22-25 are signed 16-bit values from bytes 88-95.
                sonuc(g) = dataArr(k) * Convert.ToUInt16(256) + dataArr(k + 1)
                Dim V4 As String = Hex(sonuc(g))
                sonuc(g) = Convert.ToInt16(V4, 16)
                g = g + 1
            Next

            'Toplam 2
            sonuc(g) = dataArr(dataPos + 96) * 256 + dataArr(dataPos + 1 + 96)
            sonuc(g) = sonuc(g) * 0.01
            g = g + 1

            For k = dataPos + 104 To dataPos + 112 Step 4            'Kümülatif 2
                Dim a As Double
                Dim b As Double
                Dim c As Double
                Dim d As Double
                ' Slots 27-29 are unsigned values from bytes 104-115.
                a = dataArr(k + 2) * Convert.ToUInt32(16777216)
                b = dataArr(k + 3) * Convert.ToUInt32(65536)
                c = dataArr(k + 0) * Convert.ToUInt32(256)
                d = dataArr(k + 1)
                Dim v64 As UInt64 = a + b + c + d
                Dim V As String = Hex(v64)
                sonuc(g) = Convert.ToUInt32(V, 16)
                g = g + 1
            Next

        Catch ex As Exception
            ' Unlike OKU_DK30, this always shows the message. The array is then returned with
            ' unreached slots left 0.
            MessageBox.Show("MDIParent1/Read_DKM409ProAT()-->" & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return sonuc
    End Function

    Function Read_DKM411(ByVal dataArr() As Byte) As Double()
        Dim sonuc() As Double
        Dim g As Integer = 0
        ' Fills slots 0-41, and slots 42-44 stay 0. It reads two blocks far apart, so the buffer
        ' needs at least 16480 bytes.
        sonuc = New Double(44) {}   'dizi 45 eleman
        Dim k As Integer
        Dim dataPos As Integer = 0  'First byte to read
        Try
            '4byte unsigned, left to right            
            For k = dataPos + 0 To dataPos + 36 Step 4
                Dim a As Double
                Dim b As Double
                Dim c As Double
                Dim d As Double
                a = dataArr(k + 2) * Convert.ToUInt32(16777216)
                b = dataArr(k + 3) * Convert.ToUInt32(65536)
                c = dataArr(k + 0) * Convert.ToUInt32(256)
                d = dataArr(k + 1)
                Dim v64 As UInt64 = a + b + c + d
                Dim V As String = Hex(v64)
                sonuc(g) = Convert.ToUInt32(V, 16)
                g = g + 1
            Next

            '2 byte integer Analog input 40 - 41
            '4 byte unsigned integer Analog input 42 - 43
            '40 42 44 46 48 50 52
            For k = dataPos + 40 To dataPos + 84 Step 4            'Kümülatif 2
                ' Slots 10-21 are signed values from bytes 40-87.
                sonuc(g) = dataArr(k) * Convert.ToUInt32(256)
                sonuc(g) = sonuc(g) + dataArr(k + 1)
                sonuc(g) = sonuc(g) + dataArr(k + 2) * Convert.ToUInt32(16777216)
                sonuc(g) = sonuc(g) + dataArr(k + 3) * Convert.ToUInt32(65536)
                Dim V As String = Hex(sonuc(g))
                sonuc(g) = Convert.ToInt32(V, 16)
                g = g + 1
            Next

            '2 byte integer Analog input 44 - 48
            For k = dataPos + 84 To dataPos + 90 Step 2
                ' Slots 22-25 are signed 16-bit values from bytes 84-91.
                sonuc(g) = dataArr(k) * Convert.ToUInt16(256) + dataArr(k + 1)
                Dim V4 As String = Hex(sonuc(g))
                sonuc(g) = Convert.ToInt16(V4, 16)
                g = g + 1
            Next

            'Toplam 2
            sonuc(g) = dataArr(dataPos + 96) * 256 + dataArr(dataPos + 1 + 96)
            sonuc(g) = sonuc(g) * 0.01
            g = g + 1

            For k = dataPos + 104 To dataPos + 112 Step 4            'Kümülatif 2
                Dim a As Double
                Dim b As Double
                Dim c As Double
                Dim d As Double
                a = dataArr(k + 2) * Convert.ToUInt32(16777216)
                b = dataArr(k + 3) * Convert.ToUInt32(65536)
                c = dataArr(k + 0) * Convert.ToUInt32(256)
                d = dataArr(k + 1)
                Dim v64 As UInt64 = a + b + c + d
                Dim V As String = Hex(v64)
                sonuc(g) = Convert.ToUInt32(V, 16)
                g = g + 1
            Next
            ' A second block starting at byte 16384 fills slots 30-39 with unsigned tenths. For
            ' example, bytes 00 64 00 00 give 100, which becomes 10.0.
            For m As Integer = 16384 To 16420 Step 4
                Dim a As Double
                Dim b As Double
                Dim c As Double
                Dim d As Double
                a = dataArr(m + 2) * Convert.ToUInt32(16777216)
                b = dataArr(m + 3) * Convert.ToUInt32(65536)
                c = dataArr(m + 0) * Convert.ToUInt32(256)
                d = dataArr(m + 1)
                Dim v64 As UInt64 = a + b + c + d
                Dim V As String = Hex(v64)
                sonuc(g) = Convert.ToUInt32(V, 16)
                sonuc(g) = sonuc(g) * 0.1
                g = g + 1
            Next


            ' Slots 40-41 are unsigned, unscaled values from bytes 16472-16479.
            For m As Integer = 16472 To 16476 Step 4
                Dim a As Double
                Dim b As Double
                Dim c As Double
                Dim d As Double
                a = dataArr(m + 2) * Convert.ToUInt32(16777216)
                b = dataArr(m + 3) * Convert.ToUInt32(65536)
                c = dataArr(m + 0) * Convert.ToUInt32(256)
                d = dataArr(m + 1)
                Dim v64 As UInt64 = a + b + c + d
                Dim V As String = Hex(v64)
                sonuc(g) = Convert.ToUInt32(V, 16)
                g = g + 1
            Next
        Catch ex As Exception
            ' If the buffer is too short for the second block, control lands here. The message is
            ' shown and slots 30 onward stay 0.
            MessageBox.Show("MDIParent1/Read_DKM411()-->" & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return sonuc
    End Function

    ''' <summary>
    ''' SerialPort raises DataReceived on a secondary thread. This handler drains every byte that is
    ''' currently buffered, one at a time, into the Modbus receive handler.
    ''' </summary>
    Public Sub MBSerPort_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles MBSerPort.DataReceived
        Try
            While MBSerPort.BytesToRead > 0
                Dim charRead As Byte = CByte(MBSerPort.ReadByte())
                ' Each byte is passed with MBRxBuf and MBSlvAddrVar. MBDataStatus is overwritten
                ' on each call, so after the loop it holds the result for the last byte only.
                MBDataStatus = MBHandFunction.ModBusReceiveDataHandle(charRead, MBRxBuf, MBSlvAddrVar)
            End While
            ' The flag is set only after the port buffer drains without error. An exception is
            ' dropped silently and leaves the flag as it was.
            DataReceivedSts = True
        Catch ex As Exception

        End Try

    End Sub

End Class
