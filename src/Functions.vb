' Reads the first 4096 bytes of an MP3 file, finds the first frame sync and decodes the following
' header bytes into display strings in an MP3Info passed by reference. getMP3Info does the scan
' and decoding, using Between for inclusive byte-range tests. When a "Xing" tag sits at a fixed
' offset from the sync, it passes a 24-bit value from that tag to GetVBRrate. GetVBRrate estimates
' length by repeated subtraction, with Deljivo adding one byte every third step, and derives an
' average rate from the file size. Otherwise length comes from file size and header bitrate and is
' kept in the module field MP3Length. File number 1 is opened and closed inside getMP3Info, so it
' must be free when it is called.
Imports Microsoft.VisualBasic.Compatibility

Module Functions

    Structure MP3Info
        Dim SIZE As String 'filesize
        Dim CRC As String 'crc check yes / no
        Dim LENGTH As String 'length of the track
        Dim FREQ As String ' frequency of the track
        Dim MPEG As String 'mpeg 1 / 2
        Dim LAYER As String 'layer 1 / 2 / 3
        Dim BITRATE As String 'bitrate of the track
        Dim CHANNELS As String 'channels type
        Dim EMPHASIS As String 'emphasis
        Dim ORIGINAL As String 'original type
        Dim COPYRIGHT As String 'copyright type
    End Structure
    Structure VBRinfo
        Dim VBRrate As String ' Variable bitrate of MP3
        Dim VBRlength As String ' Variable lenght of MP3
    End Structure

    Dim MP3Length As Integer
    Dim MP3File As String
    Public MP3FileName As String


    '===============================================================
    '<Procedure Name="getMP3Info">
    Public Sub getMP3Info(ByVal lpMP3File As String, ByRef lpMP3Info As MP3Info)
        'opens specified MP3 file and gets information from
        'its header. Information is returned in MP3Info struct
        Dim sampRate As Single ' sampling rate iz byte sub sample
        Dim bitrate As Byte ' to sadrzava bitrate
        Dim MPEGfactor As Byte ' mpeg faktor 1=2 2=1 u pomnozit
        Dim bytFirstByte As Byte ' mpeg 1 ili 2 ?= postavke
        Const ArraySize As Short = 4096
        Dim Data As New VB6.FixedLengthString(ArraySize)
        Dim i As Short
        Dim hData As New VB6.FixedLengthString(3)
        Dim vbrData As VBRinfo
        Dim VBRbyte As Integer

        FileOpen(1, lpMP3File, OpenMode.Binary) 'open mp3 file
        FileGet(1, Data.Value, 1) 'get first ArraySize bytes
        FileClose(1)
        ' Looks for a 255 byte whose next byte lies in 242–247 (MPEG 2.0) or 250–255 (MPEG 1.0);
        ' stopping at 4092 keeps the three bytes after it inside the buffer, and if nothing
        ' matches, i ends at 4093 and those bytes are decoded anyway.
        For i = 1 To 4092
            If Asc(Mid(Data.Value, i, 1)) = 255 Then
                bytFirstByte = Asc(Mid(Data.Value, i + 1, 1))
                If Between(bytFirstByte, 242, 247) Or Between(bytFirstByte, 250, 255) Then Exit For
            End If
        Next
        hData.Value = Mid(Data.Value, i + 1, 3)
        'CRC
        bytFirstByte = Asc(Mid(hData.Value, 1, 1))
        ' The lowest bit of this byte is the protection bit, and 0 means a CRC follows the header.
        If bytFirstByte Mod 16 Mod 2 = 0 Then
            lpMP3Info.CRC = "Yes"
        Else
            lpMP3Info.CRC = "No"
        End If
        'MPEG 1 / 2
        If Between(bytFirstByte, 242, 247) Then
            lpMP3Info.MPEG = "MPEG 2.0"
            MPEGfactor = 1
        Else
            lpMP3Info.MPEG = "MPEG 1.0"
            MPEGfactor = 2
        End If
        'LAYER
        If Between(bytFirstByte, 242, 243) Or _
        Between(bytFirstByte, 250, 251) Then
            lpMP3Info.LAYER = "layer 3"
        ElseIf Between(bytFirstByte, 244, 245) Or _
        Between(bytFirstByte, 252, 253) Then
            lpMP3Info.LAYER = "layer 2"
        Else
            lpMP3Info.LAYER = "layer 1"
        End If

        'BITRATE and FREQUENCY of the file
        bytFirstByte = Asc(Mid(hData.Value, 2, 1))
        'FREQUENCY
        If Between(bytFirstByte Mod 16, 0, 3) Then
            sampRate = 22.05
        Else
            If Between(bytFirstByte Mod 16, 4, 7) Then
                sampRate = 24
            Else
                sampRate = 16
            End If
        End If
        lpMP3Info.FREQ = sampRate * MPEGfactor * 1000 & " Hz"
        'BITRATE
        bitrate = bytFirstByte \ 16 Mod 16
        If MPEGfactor = 1 Then 'MPEG 2.0
            If bitrate < 8 Then
                lpMP3Info.BITRATE = bitrate * 8
            Else
                lpMP3Info.BITRATE = 64 + (bitrate - 8) * 16
            End If
        Else 'MPEG 1.0
            If bitrate <= 5 Then
                lpMP3Info.BITRATE = (bitrate + 3) * 8
            ElseIf bitrate <= 9 Then
                lpMP3Info.BITRATE = 64 + (bitrate - 5) * 16
            ElseIf bitrate <= 13 Then
                lpMP3Info.BITRATE = 128 + (bitrate - 9) * 32
            Else : lpMP3Info.BITRATE = 320
            End If
        End If

        ' Constant-bitrate estimate, made for every file and before the unit suffix is added:
        ' 4,000,000 bytes at 128 Kbit gives 4,000,000 \ 16 \ 1000 = 250 seconds.
        MP3Length = FileLen(lpMP3File) \ (Val(lpMP3Info.BITRATE) / 8) \ 1000
        'Ubitren?
        If StrComp(Mid(Data.Value, i + 36, 4), "Xing") = 0 Then
            VBRbyte = Asc(Mid(Data.Value, i + 45, 1)) * 65536
            VBRbyte = VBRbyte + Asc(Mid(Data.Value, i + 46, 1)) * 256
            VBRbyte = VBRbyte + Asc(Mid(Data.Value, i + 47, 1))
            GetVBRrate(lpMP3File, VBRbyte, vbrData)
            lpMP3Info.BITRATE = vbrData.VBRrate
            lpMP3Info.LENGTH = vbrData.VBRlength
        Else
            lpMP3Info.BITRATE = lpMP3Info.BITRATE & "Kbit"
            lpMP3Info.LENGTH = MP3Length & " seconds"
        End If

        bytFirstByte = Asc(Mid(hData.Value, 3, 1))
        'copyright
        bitrate = bytFirstByte Mod 16
        If bitrate \ 8 = 1 Then
            lpMP3Info.COPYRIGHT = " Yes"
            bitrate = bitrate - 8
        Else
            lpMP3Info.COPYRIGHT = " No"
        End If
        'original
        If bitrate \ 4 Mod 2 <> 0 Then
            lpMP3Info.ORIGINAL = " Yes"
            bitrate = bitrate - 4
        Else
            lpMP3Info.ORIGINAL = " No"
        End If
        'emphasis
        Select Case bitrate
            Case 0 : lpMP3Info.EMPHASIS = " None"
            Case 1 : lpMP3Info.EMPHASIS = " 50/15 microsec"
            Case 2 : lpMP3Info.EMPHASIS = " invalid"
            Case 3 : lpMP3Info.EMPHASIS = " CITT j. 17"
        End Select
        'Channels

        bitrate = bytFirstByte \ 16 \ 4
        Select Case bitrate
            Case 0 : lpMP3Info.CHANNELS = " Stereo"
            Case 1 : lpMP3Info.CHANNELS = " Joint Stereo"
            Case 2 : lpMP3Info.CHANNELS = " 2 Channel"
            Case 3 : lpMP3Info.CHANNELS = " Mono"
        End Select
        lpMP3Info.SIZE = FileLen(lpMP3File) & " bytes"
    End Sub

    '=============================================================================

    '<Procedure Name="GetVBRrate">
    Private Sub GetVBRrate(ByVal lpMP3File As String, ByVal byteRead As Integer, ByRef lpVBRinfo As VBRinfo)
        'get VBR bitrate from LAME header

        Dim intNumber, i As Integer
        i = 0
        ' Trace for 200: 143, then 105, 67, 28 (the third step subtracts 39) and -10, so i ends as
        ' 4 seconds.
        intNumber = byteRead - 57
        Dim bStop As Boolean
        Do
            If intNumber > 0 Then
                i = i + 1
                intNumber = intNumber - 38 - Deljivo(i)
            Else
                bStop = True
            End If
        Loop Until bStop

        lpVBRinfo.VBRlength = Trim(Str(i)) & " seconds"
        ' Average Kbit from total file bits over the length; e.g. 4,000,000 bytes over 250 seconds
        ' gives Int(32,000,000 / 250,000) = 128.
        lpVBRinfo.VBRrate = Trim(Str(Int(8 * FileLen(lpMP3File) / (1000 * i)))) & " Kbit (VBR)"
    End Sub

    '=============================================================================

    '<Procedure Name="Deljivo">
    Private Function Deljivo(ByVal Num As Integer) As Byte
        'return 1 if number is devisible by 3
        'else return 0
        If Num Mod 3 = 0 Then
            Deljivo = 1
        Else
            Deljivo = 0
        End If
    End Function

    '=============================================================================

    '<Procedure Name="Between">
    Public Function Between(ByVal accNum As Byte, ByVal accDown As Byte, ByVal accUp As Byte) As Boolean
        'return True if accNum is between accDown and accUp
        'else return False
        If accNum >= accDown And accNum <= accUp Then
            Between = True
        Else
            Between = False
        End If
    End Function

    '=============================================================================

End Module
