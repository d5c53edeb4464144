''' <summary>
''' Small MP3 files for the tag tests: a few valid MPEG-1 Layer III frames and tags built byte
''' by byte.
''' </summary>
Module Mp3
    ''' <summary>
    ''' 417-byte frames at 128 kbit/s and 44.1 kHz, each a header and silence; 77 frames last two
    ''' seconds.
    ''' </summary>
    Public Function Audio(Optional ByVal nFrames As Integer = 12) As Byte()
        Dim oAudio As New List(Of Byte)
        For i As Integer = 1 To nFrames
            oAudio.AddRange({&HFF, &HFB, &H90, &H64})
            oAudio.AddRange(New Byte(412) {})
        Next
        Return oAudio.ToArray()
    End Function

    Public Function Latin1(ByVal sText As String) As Byte()
        Return Text.Encoding.GetEncoding(28591).GetBytes(sText)
    End Function

    ''' <summary>
    ''' A 128-byte ID3v1 tag.
    ''' </summary>
    Public Function V1Tag(ByVal sTitle As String, ByVal sArtist As String) As Byte()
        Return Latin1("TAG" & sTitle.PadRight(30, vbNullChar) & sArtist.PadRight(30, vbNullChar) & New String(vbNullChar, 64) & Chr(255))
    End Function

    ''' <summary>
    ''' An ID3v2 tag of the given minor version with Latin-1 text frames; v2.2 has three-letter
    ''' ids and three-byte sizes, v2.4 synchsafe sizes.
    ''' </summary>
    Public Function V2Tag(ByVal nVersion As Byte, ByVal ParamArray sFrames() As String) As Byte()
        Dim oFrames As New List(Of Byte)
        For i As Integer = 0 To sFrames.Length - 1 Step 2
            Dim nSize As Integer = sFrames(i + 1).Length + 1
            oFrames.AddRange(Latin1(sFrames(i)))
            If nVersion = 2 Then
                oFrames.AddRange({CByte(nSize >> 16), CByte((nSize >> 8) And 255), CByte(nSize And 255)})
            ElseIf nVersion = 4 Then
                oFrames.AddRange({0, 0, CByte(nSize >> 7), CByte(nSize And 127), 0, 0})
            Else
                oFrames.AddRange({0, 0, CByte(nSize >> 8), CByte(nSize And 255), 0, 0})
            End If
            oFrames.Add(0)
            oFrames.AddRange(Latin1(sFrames(i + 1)))
        Next
        Dim nTag As Integer = oFrames.Count
        Dim oTag As New List(Of Byte)(Latin1("ID3"))
        oTag.AddRange({nVersion, 0, 0, 0, 0, CByte(nTag >> 7), CByte(nTag And 127)})
        oTag.AddRange(oFrames)
        Return oTag.ToArray()
    End Function
End Module
