Option Explicit On

''' <summary>
''' Loads the ID3v2 (2.2, 2.3 or 2.4) or ID3v1 tag of the file named by Filename into id3Info and
''' sLength. Callers then edit the lists through the indexed accessors, and SaveId3 or RemoveId3
''' rewrites the file on disk.
''' </summary>
Public Class ID3
    Implements ID3Parser
  
    Dim App_path = System.Windows.Forms.Application.StartupPath & "\"
    Private Const PLUGIN_Shortname As String = "ID3v2 Tag"
    ''' <summary>
    ''' Version returns this constant, and GetId3v1 also copies it into TagVersion when it finds an
    ''' ID3v1 block, so changing it also changes the tag version reported for v1 files.
    ''' </summary>
    Private Const PLUGIN_Version As String = "1.0"
    Private Const PLUGIN_Fullname As String = "ID3v2 Tag Modifier for FFRplus"
    Private Const PLUGIN_Description As String = ""

    ''' <summary>
    ''' Path of the MP3 file. It must be set before GetId3, SaveId3 or RemoveId3 runs. GetId3 and
    ''' SaveId3 return False when no file exists at this path, and RemoveId3 then does nothing.
    ''' </summary>
    Public Filename As String
    ''' <summary>
    ''' GetId3 sets this to "2.2", "2.3" or "2.4" from the header's major version byte, or to "1.0"
    ''' when only an ID3v1 block is read. ResetID3 sets it to Nothing, so it stays Nothing when no
    ''' tag of either kind is found.
    ''' </summary>
    Public TagVersion As String

    '***************************
    'Private Data Structures
    '***************************

    Private Structure Id3v2Header
        Dim Identifier As String ' 3 Bytes
        Dim version1 As Byte
        Dim version2 As Byte
        Dim Flags As Byte
        ''' <summary>
        ''' Four size bytes, decoded by BitsToLow (seven bits from each of the first three bytes)
        ''' and produced by BitsToHigh. The value counts the tag bytes after this ten-byte header,
        ''' not the header itself.
        ''' </summary>
        Dim Size() As Byte '4 byte synchsafe
        ''' <summary>
        ''' Gives Identifier three characters and Size four slots. FileGet on a string or byte array
        ''' reads exactly its current length, so this call must come before reading for the header
        ''' reads to take the intended three and four bytes.
        ''' </summary>
        Sub Initialize()
            Identifier = Space(3)
            version1 = 0
            version2 = 0
            Flags = 0
            ReDim Size(3)
        End Sub
    End Structure

    ''' <summary>
    ''' Six-byte ID3v2.2 frame header: a three-character id and a three-byte big-endian size, which
    ''' BitsToLowFrame2 decodes. GetId3 calls Initialize before every frame so that each pair of
    ''' reads takes exactly these six bytes.
    ''' </summary>
    Private Structure ID3v22FrameHeader
        Dim id As String ' 3 Bytes
        Dim Size() As Byte '3 byte 
        Sub Initialize()
            id = Space(3)
            ReDim Size(2)
        End Sub
    End Structure


    ''' <summary>
    ''' Ten-byte ID3v2.3/2.4 frame header: a four-character id, four size bytes and two flag
    ''' characters. The size is synchsafe for 2.4 (decoded by BitsToLow) and plain big-endian for
    ''' 2.3 (decoded by BitsToLowFrame). SaveId3 reuses this structure to build frames and always
    ''' writes the flags as two zero characters.
    ''' </summary>
    Private Structure ID3v2FrameHeader
        Dim id As String ' 4 Bytes
        Dim Size() As Byte
        Dim Flags As String '2 bytes 
        Sub Initialize()
            id = Space(4)
            Flags = Space(2)
            ReDim Size(3)
        End Sub
    End Structure

    ''' <summary>
    ''' Layout of the ID3v1 block after its three-byte marker. The widths set in Initialize are 30 +
    ''' 30 + 30 + 4 + 28, then two single bytes and a one-character genre, 125 bytes in all, so with
    ''' the marker the block is 128 bytes. GetId3v1 treats Track as valid only when Temp, the byte
    ''' just before it, is zero.
    ''' </summary>
    Private Structure Id3v1
        Dim Title As String
        Dim Artist As String
        Dim Album As String
        Dim sYear As String
        Dim comments As String
        Dim Temp As Byte
        Dim Track As Byte
        Dim Genre As String

        Sub Initialize()
            Title = Space(30)
            Artist = Space(30)
            Album = Space(30)
            sYear = Space(4)
            comments = Space(28)
            Temp = 0
            Track = 0
            Genre = Space(1)
        End Sub

    End Structure

    ''' <summary>
    ''' One picture frame. Dispatch fills Type_Mime (or Image_Format for 2.2), Picture_Type,
    ''' Picture_Descr and the raw image bytes in sPicture_Data. SaveId3 writes Type_Mime,
    ''' Picture_Type, Picture_Descr and sPicture_Data. Picture_Data holds an Image only through
    ''' set_Picture and get_Picture.
    ''' </summary>
    Private Structure APIC_Id3
        Dim Picture_Type As Short
        Dim Picture_Descr As String
        Dim Type_Mime As String
        Dim Picture_Data As Image
        Dim sPicture_Data As String
        Dim Image_Format As String
    End Structure


    ''' <summary>
    ''' Shared by COMM and USLT frames: a three-character language code, a short description and the
    ''' text. The description and text are stored already decoded from the frame's encoding.
    ''' </summary>
    Private Structure COMM_Id3
        Dim lng As String
        Dim shortDesc As String
        Dim comments As String
    End Structure

    ''' <summary>
    ''' Frame body as GetId3 reads it: the first body byte goes to Encoding and the remaining bytes
    ''' to info, one character per byte. For frames that have no leading encoding byte, Encoding
    ''' therefore holds their first data byte, which Dispatch puts back for URL frames.
    ''' </summary>
    Private Structure ID3v2Frame
        Dim Encoding As Byte
        Dim info As String
    End Structure

    ''' <summary>
    ''' Each list is a dynamic array paired with a count, and the array always has max(count, 1)
    ''' slots. ResetID3 leaves one empty slot with count 0. Each add path resizes to count + 1
    ''' slots, writes at index count and then increments. The remove methods shrink the array but
    ''' keep at least one slot.
    ''' </summary>
    Private Structure Id3Tag
        Dim APIC() As APIC_Id3
        Dim COMM() As COMM_Id3
        Dim USLT() As COMM_Id3
        Dim UNKN() As UNKN_id3
        Dim TTAG() As TEXTTAG
        Dim WTAG() As TEXTTAG
        Dim TXXX() As XXXTAG
        Dim WXXX() As XXXTAG
        Dim nbAPIC As Short
        Dim nbCOMM As Short
        Dim nbUSLT As Short
        Dim nbUNKN As Short
        Dim nbTTAG As Short
        Dim nbWTAG As Short
        Dim nbTXXX As Short
        Dim nbWXXX As Short
    End Structure

    '***************************
    'Private variables
    '***************************
    Dim id3Info As Id3Tag
    ''' <summary>
    ''' Duration text that GetLength returns. It holds the integer result of getMP3Duration
    ''' (seconds, or -1 for an unusable bitrate index), or the TLEN frame's text when that frame
    ''' exists and the CheckBox17 setting is ticked. ResetID3 clears it.
    ''' </summary>
    Dim sLength As String ' variable pour memoriser la duree


    ''' <summary>
    ''' Bitrate tables in bits per second, indexed by the frame header's four-bit bitrate index
    ''' minus one. getMP3Duration picks table 1 for MPEG 1 layer 1, 2 for MPEG 1 layer 2, 3 for MPEG
    ''' 1 layer 3, 4 for MPEG 2 layer 1, and 5 for MPEG 2 layers 2 and 3 and for MPEG 2.5.
    ''' </summary>
    Dim nBitRates1() As Double = {32000, 64000, 96000, 128000, 160000, 192000, 224000, 256000, 288000, 320000, 352000, 384000, 416000, 448000}
    Dim nBitRates2() As Double = {32000, 48000, 56000, 64000, 80000, 96000, 112000, 128000, 160000, 192000, 224000, 256000, 320000, 384000}
    Dim nBitRates3() As Double = {32000, 40000, 48000, 56000, 64000, 80000, 96000, 112000, 128000, 160000, 192000, 224000, 256000, 320000}
    Dim nBitRates4() As Double = {32000, 48000, 56000, 64000, 80000, 96000, 112000, 128000, 144000, 160000, 176000, 192000, 224000, 256000}
    Dim nBitRates5() As Double = {8000, 16000, 24000, 32000, 40000, 48000, 56000, 64000, 80000, 96000, 112000, 128000, 144000, 160000}


#Region "Private methods"

    'Lecture des donnes v1
    Private Sub GetId3v1()
        ' Copies the ID3v1 block's fields into the TIT2, TALB, TPE1, TYER, TRCK and TCON text
        ' frames through the TTAG setter. That setter deletes a frame when given an empty string,
        ' so when the file has no v1 block these frames are removed rather than left over from
        ' earlier data.
        Dim Title As String = ""
        Dim Artist As String = ""
        Dim Album As String = ""
        Dim Year As String = ""
        Dim Track As String = ""
        Dim Genre As String = ""
        Dim Comment As String = ""
        Dim sTag As String = ""

        ' Three-character buffer: FileGet reads as many bytes as the string holds, here the
        ' marker.
        sTag = Space(3)
        Dim vFull As Id3v1

        vFull = New Id3v1


        If (Exists(Filename)) Then
            ' Files of 128 bytes or less cannot hold a v1 block after any audio. They get a
            ' message box, and every field stays empty.
            If FileLen(Filename) > 128 Then '  test if file exists and is > tag size
                FileOpen(1, Filename, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
                ' Position FileLen - 127 is the 1-based start of the last 128 bytes, where the
                ' block begins with its marker. A 1000-byte file is read from byte 873.
                FileGet(1, sTag, FileLen(Filename) - 127)
                If sTag = "TAG" Then ' test if tag exists
                    ' Sizes the fields before reading. The eight reads that follow continue from
                    ' just after the marker, in layout order, and take 125 bytes.
                    vFull.Initialize()
                    ' RecordNumber -1 continues at the current position, and the True flag reads a
                    ' fixed-length string of the field's current length, 30 characters here.
                    FileGet(1, vFull.Title, -1, True) 'get numerics Unicodes
                    FileGet(1, vFull.Artist, -1, True) 'get numerics Unicodes
                    FileGet(1, vFull.Album, -1, True) 'get numerics Unicodes
                    FileGet(1, vFull.sYear, -1, True) 'get numerics Unicodes
                    FileGet(1, vFull.comments, -1, True) 'get numerics Unicodes
                    FileGet(1, vFull.Temp)
                    FileGet(1, vFull.Track)
                    FileGet(1, vFull.Genre, -1, True)


                    ' Fields may be padded with nulls or with spaces; both kinds of padding are
                    ' removed.
                    Title = Trim(Replace(vFull.Title, vbNullChar, ""))
                    Album = Trim(Replace(vFull.Album, vbNullChar, ""))
                    Artist = Trim(Replace(vFull.Artist, vbNullChar, ""))
                    Comment = Trim(Replace(vFull.comments, vbNullChar, ""))
                    Year = Trim(Replace(vFull.sYear, vbNullChar, ""))

                    ' A non-blank comment fills slot 0 of the COMM list, which ResetID3 created,
                    ' with the fixed language code "fre". SaveId3 writes a comment only when both
                    ' its language and text are non-empty, which holds here.
                    If Trim(Replace(vFull.comments, vbNullChar, "")) <> "" Then

                        id3Info.COMM(0).lng = "fre"

                        id3Info.COMM(0).comments = Trim(Replace(vFull.comments, vbNullChar, ""))


                        id3Info.nbCOMM = id3Info.nbCOMM + 1
                    End If

                    ' A zero byte before the track byte marks the track byte as valid; otherwise
                    ' no track is taken. The Byte-to-String conversion turns a track of 7 into
                    ' "7".
                    If vFull.Temp = 0 Then
                        Track = vFull.Track
                    Else
                        Track = ""
                    End If

                    ' A track number of 0 means no track, so TRCK is not set below.
                    If Track = "0" Then
                        Track = ""
                    End If

                    ' The code of the genre character indexes the genre list. A code past the end
                    ' of the list gives an empty genre, so TCON is not set.
                    Genre = int_to_genre(Asc(vFull.Genre))
                    TagVersion = PLUGIN_Version


                Else
                    ' No marker: every field is blank, so the setters below remove any of these
                    ' text frames that are already loaded.
                    Title = ""
                    Album = ""
                    Artist = ""
                    Year = ""
                    Track = ""
                    Genre = ""
                    Comment = ""
                End If
                FileClose(1)

            Else
                MessageBox.Show("Cannot read MP3 tag", "Tag Problem")
            End If
        End If

        ' These assignments go through the TTAG property: a non-empty value adds or replaces the
        ' frame, and an empty one removes it.
        TTAG("TIT2") = Title
        TTAG("TALB") = Album
        TTAG("TPE1") = Artist
        TTAG("TYER") = Year
        If Track <> "" Then
            TTAG("TRCK") = Track
        End If
        If Genre <> "" Then
            TTAG("TCON") = Genre
        End If
        If Comment <> "" Then
            TTAG("COMM") = Comment
        End If
    End Sub

    ''' <summary>
    ''' Empties every frame list to one blank slot with a zero count, and clears TagVersion and
    ''' sLength. GetId3 calls it first so that values from an earlier file never carry over. Slot 0
    ''' of COMM must exist afterwards because GetId3v1 writes it directly.
    ''' </summary>
    Private Sub ResetID3()

        ReDim id3Info.APIC(0)
        id3Info.nbAPIC = 0
        ReDim id3Info.COMM(0)
        id3Info.nbCOMM = 0
        ReDim id3Info.USLT(0)
        id3Info.nbUSLT = 0
        ReDim id3Info.UNKN(0)
        id3Info.nbUNKN = 0
        ReDim id3Info.TTAG(0)
        id3Info.nbTTAG = 0
        ReDim id3Info.WTAG(0)
        id3Info.nbWTAG = 0
        ReDim id3Info.WXXX(0)
        id3Info.nbWXXX = 0
        ReDim id3Info.TXXX(0)
        id3Info.nbTXXX = 0
        TagVersion = Nothing
        sLength = Nothing

    End Sub

    ''' <summary>
    ''' Reads the tag of Filename into id3Info, TagVersion and sLength. It returns True whenever the
    ''' file exists, whether or not a tag was found, and False otherwise. Because of On Error Resume
    ''' Next, a statement that fails is skipped and the rest of the method still runs.
    ''' </summary>
    Public Function GetId3() As Boolean Implements ID3Parser.GetId3
        ' Lecture du fichier Tag
        On Error Resume Next

        Dim Tag As String
        Dim frame As ID3v2Frame
        Dim u As Integer
        Dim Header As Id3v2Header
        Dim frameHeader As ID3v2FrameHeader
        Dim frameHeader2 As ID3v22FrameHeader
        Dim framesize As Integer
        Dim iPointer, iLenTag As Integer
        ' The header structures are created once; Initialize runs before each read to set how many
        ' bytes that read takes.
        Header = New Id3v2Header
        frameHeader = New ID3v2FrameHeader

        frameHeader2 = New ID3v22FrameHeader
        Tag = ""
        ResetID3()
        If (Exists(Filename)) Then
            ' Only files larger than 128 bytes are probed for an ID3v2 header; smaller files go
            ' straight to GetId3v1.
            If FileLen(Filename) > 128 Then

                FileOpen(1, Filename, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
                Header.Initialize()
                ' The first read takes three characters from position 1, where an ID3v2 tag starts
                ' with its marker.
                FileGet(1, Header.Identifier)

                If Header.Identifier = "ID3" Then

                    FileGet(1, Header.version1)
                    FileGet(1, Header.version2)
                    FileGet(1, Header.Flags)
                    FileGet(1, Header.Size)

                    ' iLenTag counts the tag bytes after the ten-byte header. iPointer is the
                    ' 1-based position of the first frame, and the walk stops once it reaches
                    ' iLenTag + 10, the last byte of the tag. Size bytes 00 00 02 01 give iLenTag
                    ' 257, so frames are read while iPointer < 267.
                    iLenTag = BitsToLow(Header.Size)
                    iPointer = 11
                    ' A major version below 3 means the 2.2 layout: six-byte frame headers with
                    ' three-character ids and three-byte sizes.
                    If Header.version1 < 3 Then
                        framesize = 6
                        TagVersion = "2.2"
                        ' Each pass reads one frame header, advances iPointer by the header
                        ' length, and then advances it by the body size if the body is read.
                        While iPointer < iLenTag + 10
                            frameHeader2.Initialize()
                            FileGet(1, frameHeader2.id)
                            FileGet(1, frameHeader2.Size)
                            iPointer = iPointer + framesize

                            ' An id that isID3v2Tag refuses ends the walk. This includes the zero
                            ' bytes of any padding after the last frame.
                            If Not isID3v2Tag(frameHeader2.id) Then
                                Exit While
                            End If

                            ' Plain 24-bit big-endian body size, not counting the six header
                            ' bytes.
                            u = BitsToLowFrame2(frameHeader2.Size)
                            ' Seek(1) is the next 1-based read position, so this compares the body
                            ' size with the bytes left in the file. A larger size stops the walk
                            ' instead of reading past the end.
                            If u > FileLen(Filename) - Seek(1) + 1 Then
                                Exit While
                            End If
                            ' A zero-size frame only advances iPointer by its header. Otherwise
                            ' the first body byte is read as Encoding and the other u - 1 bytes
                            ' into info, because FileGet reads the string's length.
                            If u Then
                                frame.info = Space(u - 1)
                                FileGet(1, frame.Encoding)

                                FileGet(1, frame.info)
                                Dispatch(frameHeader2.id, frame)
                                iPointer = iPointer + u
                            End If
                        End While
                    Else
                        ' Versions 2.3 and 2.4 use ten-byte frame headers: a four-character id,
                        ' four size bytes and two flag bytes.
                        framesize = 10
                        If Header.version1 = 4 Then
                            TagVersion = "2.4"
                        Else
                            TagVersion = "2.3"
                        End If
                        While iPointer < iLenTag + 10
                            frameHeader.Initialize()
                            FileGet(1, frameHeader.id)
                            FileGet(1, frameHeader.Size)
                            FileGet(1, frameHeader.Flags)
                            iPointer = iPointer + framesize
                            If Not isID3v2Tag(frameHeader.id) Then
                                Exit While
                            End If
                            ' Frame sizes in 2.4 are synchsafe like the tag size, while 2.3 sizes
                            ' are plain 32-bit big-endian. The bytes 00 00 01 00 give 128 under
                            ' BitsToLow but 256 under BitsToLowFrame.
                            If Header.version1 = 4 Then u = BitsToLow(frameHeader.Size) Else u = BitsToLowFrame(frameHeader.Size)
                            If u > FileLen(Filename) - Seek(1) + 1 Then
                                Exit While
                            End If
                            If u Then
                                frame.info = Space(u - 1)
                                FileGet(1, frame.Encoding)
                                FileGet(1, frame.info)
                                Dispatch(frameHeader.id, frame)
                                iPointer = iPointer + u
                            End If
                        End While


                    End If

                    ' Reading the whole tag again from position 1 leaves the file position on the
                    ' first byte after the tag, wherever the frame walk stopped.
                    Tag = Space(iLenTag + 10)
                    FileGet(1, Tag, 1)


                    'Check is there some audio frame !!!

                    Tag = Space(1024)
                    ' Reads the 1024 bytes after the tag. getMP3Duration searches them for the
                    ' first audio frame header and counts the audio as the file length minus the
                    ' tag and its header.
                    FileGet(1, Tag)


                    sLength = getMP3Duration(Tag, FileLen(Filename) - iLenTag - 10)
                    FileClose(1)

                    ' When a TLEN frame is present and the CheckBox17 setting is ticked, its text
                    ' replaces the computed duration.
                    If TTAG("TLEN") <> "" And My.Forms.Settings.CheckBox17.Checked = True Then
                        sLength = TTAG("TLEN")
                    End If
                Else
                    ' No ID3v2 marker. The file is reopened and its first 4096 bytes are scanned
                    ' for a frame header, with the whole file counted as audio. After that the v1
                    ' block is read.
                    FileClose(1)
                    'Try v1 tag
                    FileOpen(1, Filename, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
                    Tag = Space(4096)
                    FileGet(1, Tag, 1)
                    sLength = getMP3Duration(Tag, FileLen(Filename))
                    FileClose(1)
                    GetId3v1()
                End If
            Else
                'Try v1 tag
                GetId3v1()
            End If
            GetId3 = True
        Else
            GetId3 = False
        End If
    End Function


#End Region

    ''' <summary>
    ''' Decodes one frame body according to its id and stores it in id3Info. Text frames go to TTAG,
    ''' URL frames to WTAG, and TXXX, WXXX, USLT, COMM, APIC and PIC to their own lists. Anything
    ''' else is kept verbatim in UNKN so that SaveId3 can write it back. Encoding 1 text starts with
    ''' a two-byte byte-order mark and is decoded by FromUnicode; encoding 0 text is kept as read.
    ''' </summary>
    Private Sub Dispatch(ByVal TagId As String, ByVal frame As ID3v2Frame)
        Dim d As Integer
        Dim descr As String = ""
        Dim data As String = ""
        Dim dataSize As Integer
        Dim lng As String = ""

        Dim sShortDesc As String = ""
        Dim comments As String = ""


        Dim encoding As Byte = frame.Encoding
        ' GetTypeTag turns every T id except TXXX into "TEXT" and every W id except WXXX into
        ' "WEBL". Other ids come back upper-cased, so the cases below see "TEXT" for TIT2 and
        ' "COMM" for a lower-case comm.
        Dim typ As String = GetTypeTag(TagId)


        Select Case typ

            Case "TEXT", "TXT"

                ' Only encoding 1 is converted; other encodings are stored as the raw characters
                ' read.
                If encoding = 1 Then
                    data = FromUnicode(frame.info)
                Else
                    data = frame.info
                End If

                ' Empty values are not stored, which keeps the TTAG rule that no entry has empty
                ' data.
                If data <> "" Then

                    TTAG(UCase(TagId)) = data
                End If
            Case "WEBL", "WPB" ' Type W

                ' URL frames have no encoding byte, so the byte GetId3 split off as Encoding is
                ' the first URL character, and it is put back in front. SaveId3 splits it off
                ' again when writing.
                data = Chr(frame.Encoding) & frame.info

                If data <> "" Then

                    set_WTAG(UCase(TagId), data)
                End If
            Case "TXXX", "TXX"

                ' Grows the list to nbTXXX + 1 slots so that index nbTXXX can be filled.
                ReDim Preserve id3Info.TXXX(id3Info.nbTXXX)
                If encoding = 1 Then

                    ' Encoding 1: the prefix is shortened from full length until it ends in two
                    ' nulls, so the split falls at the last such pair. For the bytes FF FE 41 00
                    ' 00 00 FF FE 42 00, the prefix stops at six bytes. Dropping the nulls and
                    ' decoding gives the description "A", and the data from byte 7 decodes to "B".
                    dataSize = Len(frame.info)

                    While (Right(descr, 2) <> Chr(0) & Chr(0))
                        descr = Mid(frame.info, 1, dataSize)
                        dataSize = dataSize - 1
                    End While

                    descr = Mid(descr, 1, Len(descr) - 2)
                    descr = FromUnicode(descr)
                    ' After the loop, dataSize is one less than the prefix length, so dataSize + 2
                    ' is the first byte after the terminator.
                    data = Mid(frame.info, dataSize + 2)
                    data = FromUnicode(data)


                ElseIf encoding = 0 Then
                    ' Encoding 0: the prefix grows from one character until it ends in a null or
                    ' covers the whole body. For "ab" & null & "xyz", the loop ends with descr as
                    ' "ab" plus the null and dataSize at 4, so data is "xyz".
                    dataSize = 1
                    While (Right(descr, 1) <> Chr(0)) And dataSize <= Len(frame.info)
                        descr = Mid(frame.info, 1, dataSize)
                        dataSize = dataSize + 1
                    End While
                    descr = Mid(descr, 1, Len(descr) - 1)

                    data = Mid(frame.info, dataSize)
                End If
                id3Info.TXXX(id3Info.nbTXXX).Descr = descr
                id3Info.TXXX(id3Info.nbTXXX).data = data
                id3Info.nbTXXX = id3Info.nbTXXX + 1
            Case "WXXX", "WXX"

                ' Splits the description as for TXXX, but in both encodings the URL after it is
                ' kept as raw single-byte text.
                ReDim Preserve id3Info.WXXX(id3Info.nbWXXX)
                If encoding = 1 Then

                    dataSize = Len(frame.info)

                    While (Right(descr, 2) <> Chr(0) & Chr(0))
                        descr = Mid(frame.info, 1, dataSize)
                        dataSize = dataSize - 1
                    End While

                    descr = Mid(descr, 1, Len(descr) - 2)

                    descr = FromUnicode(descr)
                    ' Moves dataSize to the first byte after the two-null terminator, the same
                    ' offset TXXX uses.
                    dataSize = dataSize + 2
                ElseIf encoding = 0 Then
                    dataSize = 1

                    While (Right(descr, 1) <> Chr(0)) And dataSize <= Len(frame.info)
                        descr = Mid(frame.info, 1, dataSize)
                        dataSize = dataSize + 1
                    End While

                    descr = Mid(descr, 1, Len(descr) - 1)

                End If
                data = Mid(frame.info, dataSize)
                id3Info.WXXX(id3Info.nbWXXX).Descr = descr
                id3Info.WXXX(id3Info.nbWXXX).data = data
                id3Info.nbWXXX = id3Info.nbWXXX + 1
            ' USLT and COMM share one layout: a three-character language code, then a description
            ' and text split as in TXXX but starting at byte 4.
            Case "USLT", "ULT"
                ReDim Preserve id3Info.USLT(id3Info.nbUSLT)
                lng = Mid(frame.info, 1, 3)
                id3Info.USLT(id3Info.nbUSLT).lng = lng

                If encoding = 1 Then
                    ' Encoding 1: the description is cut from byte 4 and shortened until it ends
                    ' in two nulls. Its final length is dataSize + 1, so the text starts at 4 +
                    ' dataSize + 1, which is dataSize + 5.
                    dataSize = Len(frame.info) - 3

                    While (Right(sShortDesc, 2) <> Chr(0) & Chr(0))
                        sShortDesc = Mid(frame.info, 4, dataSize)
                        dataSize = dataSize - 1
                    End While

                    sShortDesc = Mid(sShortDesc, 1, Len(sShortDesc) - 2)


                    sShortDesc = FromUnicode(sShortDesc)
                    comments = Mid(frame.info, dataSize + 5)
                    comments = FromUnicode(comments)

                ElseIf encoding = 0 Then
                    ' Encoding 0: for "eng" & "d" & null & "text", the loop ends with the
                    ' description "d" plus the null and dataSize at 6, so the text is "text".
                    dataSize = 4
                    While (Right(sShortDesc, 1) <> Chr(0)) And dataSize <= Len(frame.info)
                        sShortDesc = Mid(frame.info, 4, dataSize - 3)
                        dataSize = dataSize + 1
                    End While
                    sShortDesc = Mid(sShortDesc, 1, Len(sShortDesc) - 1)
                    comments = Mid(frame.info, dataSize)
                End If


                id3Info.USLT(id3Info.nbUSLT).shortDesc = sShortDesc
                id3Info.USLT(id3Info.nbUSLT).comments = comments
                id3Info.nbUSLT = id3Info.nbUSLT + 1
            ' Parsed exactly like USLT but stored in the COMM list; GetComment returns slot 0 of
            ' this list.
            Case "COMM", "COM"
                ReDim Preserve id3Info.COMM(id3Info.nbCOMM)
                lng = Mid(frame.info, 1, 3)
                id3Info.COMM(id3Info.nbCOMM).lng = lng

                If encoding = 1 Then
                    dataSize = Len(frame.info) - 3

                    While (Right(sShortDesc, 2) <> Chr(0) & Chr(0))
                        sShortDesc = Mid(frame.info, 4, dataSize)
                        dataSize = dataSize - 1
                    End While

                    sShortDesc = Mid(sShortDesc, 1, Len(sShortDesc) - 2)


                    sShortDesc = FromUnicode(sShortDesc)
                    comments = Mid(frame.info, dataSize + 5)
                    comments = FromUnicode(comments)

                ElseIf encoding = 0 Then
                    dataSize = 4
                    While (Right(sShortDesc, 1) <> Chr(0)) And dataSize <= Len(frame.info)
                        sShortDesc = Mid(frame.info, 4, dataSize - 3)
                        dataSize = dataSize + 1
                    End While
                    sShortDesc = Mid(sShortDesc, 1, Len(sShortDesc) - 1)
                    comments = Mid(frame.info, dataSize)
                End If


                id3Info.COMM(id3Info.nbCOMM).shortDesc = sShortDesc
                id3Info.COMM(id3Info.nbCOMM).comments = comments
                id3Info.nbCOMM = id3Info.nbCOMM + 1
            ' The body after the encoding byte holds a null-terminated MIME type, one picture-type
            ' byte, a description, and then image bytes, which are kept unconverted in
            ' sPicture_Data.
            Case "APIC"


                ReDim Preserve id3Info.APIC(id3Info.nbAPIC)
                dataSize = 1
                sShortDesc = ""
                ' The MIME type is read as single-byte text up to its null whatever the encoding.
                ' Afterwards dataSize points at the picture-type byte.
                While Right(sShortDesc, 1) <> vbNullChar
                    sShortDesc = Mid(frame.info, 1, dataSize)
                    dataSize = dataSize + 1
                End While

                id3Info.APIC(id3Info.nbAPIC).Type_Mime = Mid(sShortDesc, 1, Len(sShortDesc) - 1)
                id3Info.APIC(id3Info.nbAPIC).Picture_Type = Asc(Mid(frame.info, dataSize, 1))

                ' d is the 1-based start of the description.
                d = dataSize + 1

                If encoding = 0 Then
                    dataSize = 1
                    sShortDesc = ""
                    While Right(sShortDesc, 1) <> vbNullChar
                        sShortDesc = Mid(frame.info, d, dataSize)
                        dataSize = dataSize + 1
                    End While
                    If Mid(sShortDesc, 1, Len(sShortDesc) - 1) = "" Then
                        dataSize = dataSize - 1
                    End If

                    id3Info.APIC(id3Info.nbAPIC).Picture_Descr = Mid(sShortDesc, 1, Len(sShortDesc) - 1)
                ElseIf encoding = 1 Then

                    dataSize = 1
                    sShortDesc = ""

                    ' Encoding 1: the description grows until it ends in two nulls. If the next
                    ' two characters are also nulls, the match is extended by one character, still
                    ' ending in two nulls, and dataSize advances with it.
                    While Right(sShortDesc, 2) <> vbNullChar & vbNullChar
                        sShortDesc = Mid(frame.info, d, dataSize)
                        dataSize = dataSize + 1
                    End While
                    If Right(Mid(frame.info, d, dataSize + 1), 2) = vbNullChar & vbNullChar Then
                        sShortDesc = Mid(frame.info, d, dataSize)
                        dataSize = dataSize + 1
                    End If

                    ' The two terminator characters are dropped before decoding.
                    id3Info.APIC(id3Info.nbAPIC).Picture_Descr = FromUnicode(Microsoft.VisualBasic.Left(sShortDesc, Len(sShortDesc) - 2))

                End If
                ' The image bytes run from d + dataSize to the end of the body.
                id3Info.APIC(id3Info.nbAPIC).sPicture_Data = Mid(frame.info, d + dataSize)

                id3Info.nbAPIC = id3Info.nbAPIC + 1


            ' PIC is the 2.2 picture frame. It has a three-character image format in place of the
            ' MIME type and the picture-type byte at position 4. The null-terminated description
            ' starts at position 5 and is read as single-byte text whatever the encoding.
            Case "PIC"


                ReDim Preserve id3Info.APIC(id3Info.nbAPIC)
                dataSize = 1
                sShortDesc = ""

                id3Info.APIC(id3Info.nbAPIC).Image_Format = Mid(frame.info, 1, 3)

                dataSize = dataSize + 3

                id3Info.APIC(id3Info.nbAPIC).Picture_Type = Asc(Mid(frame.info, dataSize, 1))


                d = dataSize + 1
                dataSize = 1
                sShortDesc = ""
                While Right(sShortDesc, 1) <> vbNullChar
                    sShortDesc = Mid(frame.info, d, dataSize)
                    dataSize = dataSize + 1
                End While

                If Mid(sShortDesc, 1, Len(sShortDesc) - 1) = "" Then
                    dataSize = dataSize - 1
                End If

                id3Info.APIC(id3Info.nbAPIC).Picture_Descr = Mid(sShortDesc, 1, Len(sShortDesc) - 1)

                id3Info.APIC(id3Info.nbAPIC).sPicture_Data = Mid(frame.info, d + dataSize)

                id3Info.nbAPIC = id3Info.nbAPIC + 1

            ' Everything else, including recognised ids such as PRIV or POPM, is kept as its id
            ' plus the untouched encoding byte and body.
            Case Else
                ReDim Preserve id3Info.UNKN(id3Info.nbUNKN)
                id3Info.UNKN(id3Info.nbUNKN).Tag = TagId
                id3Info.UNKN(id3Info.nbUNKN).data = frame
                id3Info.nbUNKN = id3Info.nbUNKN + 1
        End Select
    End Sub

#Region "Public Methods"

    ''' <summary>
    ''' Writes id3Info as a new ID3v2.3 tag in front of the audio, replacing any existing ID3v2 tag.
    ''' A trailing ID3v1 block is copied unchanged with the audio. Every frame gets zero flags;
    ''' text, comment, lyric and WXXX descriptions use encoding 1 (FF FE plus UTF-16). Returns True
    ''' whenever the file exists, even when the write failed and the backup was restored.
    ''' </summary>
    Public Function SaveId3() As Boolean Implements ID3Parser.SaveId3
        Dim i As Short
        Dim frame As ID3v2Frame
        Dim frameHeader As ID3v2FrameHeader
        Dim ID3Str As String = ""
        Dim sfile As String = ""
        Dim Header As Id3v2Header
        Dim D3Size As Integer
        Dim iOrigSize As Integer
        Dim bytes() As Byte
        Dim iGreyDate As Date
        Dim sLevel3Date As String = ""
        Dim Header_original As Id3v2Header

        Header_original = New Id3v2Header
        Header = New Id3v2Header
        frameHeader = New ID3v2FrameHeader
        frame = New ID3v2Frame

        Header_original.Initialize()

        If (Exists(Filename)) Then

            '****************************
            ' File Processing
            '***************************

            If FileLen(Filename) > 128 Then
                ' Only the original header is read, to learn whether an ID3v2 tag must be cut off
                ' and how long it is. For files of 128 bytes or less, Header_original keeps its
                ' blank identifier and zero size, so nothing is cut.
                FileOpen(1, Filename, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
                FileGet(1, Header_original.Identifier)

                FileGet(1, Header_original.version1)
                FileGet(1, Header_original.version2)
                FileGet(1, Header_original.Flags)
                FileGet(1, Header_original.Size)
                FileClose(1)
            End If

            iOrigSize = BitsToLow(Header_original.Size)

            ' Text frames: each value becomes FF FE plus its UTF-16LE bytes, and the frame size
            ' counts these bytes plus the encoding byte. TIT2 = "Hi" gives six info bytes and size
            ' bytes 00 00 00 07, and adds 10 + 1 + 6 = 17 to D3Size.
            For i = 1 To id3Info.nbTTAG
                frameHeader.Initialize()
                frame.Encoding = 1
                frame.info = ToUnicode(id3Info.TTAG(i - 1).data, Chr(255) & Chr(254))
                frameHeader.id = id3Info.TTAG(i - 1).Tag
                frameHeader.Flags = Chr(0) & Chr(0)

                bytes = BitsToHighFrame(Len(frame.info) + 1) ' length + 1 parameter = encode byte
                frameHeader.Size(0) = bytes(0)
                frameHeader.Size(1) = bytes(1)
                frameHeader.Size(2) = bytes(2)
                frameHeader.Size(3) = bytes(3)
                ' Each frame is appended as its id, four size bytes, two flag characters, the
                ' encoding character and the body, with every byte stored as one character.
                ID3Str = ID3Str & frameHeader.id & Chr(frameHeader.Size(0)) & Chr(frameHeader.Size(1)) & Chr(frameHeader.Size(2)) & Chr(frameHeader.Size(3)) & frameHeader.Flags & Chr(frame.Encoding) & frame.info

                D3Size = D3Size + 10 + 1 + Len(frame.info)

            Next


            ' The stored URL value already begins with the encoding character that Dispatch put
            ' back. Its length alone is therefore the frame size, and it is split again into
            ' Encoding and body.
            For i = 1 To id3Info.nbWTAG
                frameHeader.Initialize()
                frameHeader.id = id3Info.WTAG(i - 1).Tag
                frameHeader.Flags = Chr(0) & Chr(0)

                bytes = BitsToHighFrame(Len(id3Info.WTAG(i - 1).data))
                frameHeader.Size(0) = bytes(0)
                frameHeader.Size(1) = bytes(1)
                frameHeader.Size(2) = bytes(2)
                frameHeader.Size(3) = bytes(3)
                frame.Encoding = Asc(Microsoft.VisualBasic.Left(id3Info.WTAG(i - 1).data, 1))
                frame.info = Microsoft.VisualBasic.Mid(id3Info.WTAG(i - 1).data, 2)
                ID3Str = ID3Str & frameHeader.id & Chr(frameHeader.Size(0)) & Chr(frameHeader.Size(1)) & Chr(frameHeader.Size(2)) & Chr(frameHeader.Size(3)) & frameHeader.Flags & Chr(frame.Encoding) & frame.info

                D3Size = D3Size + 10 + Len(id3Info.WTAG(i - 1).data)

            Next


            ' TXXX frames are always written with encoding 0: the description, a null, then the
            ' value, as single-byte characters, whatever encoding they were read with.
            For i = 1 To id3Info.nbTXXX
                frameHeader.Initialize()
                frame.Encoding = 0
                frame.info = id3Info.TXXX(i - 1).Descr & Chr(0) & id3Info.TXXX(i - 1).data
                frameHeader.id = "TXXX"
                frameHeader.Flags = Chr(0) & Chr(0)

                bytes = BitsToHighFrame(Len(frame.info) + 1) ' length + 1 parameter = encode byte
                frameHeader.Size(0) = bytes(0)
                frameHeader.Size(1) = bytes(1)
                frameHeader.Size(2) = bytes(2)
                frameHeader.Size(3) = bytes(3)
                ID3Str = ID3Str & frameHeader.id & Chr(frameHeader.Size(0)) & Chr(frameHeader.Size(1)) & Chr(frameHeader.Size(2)) & Chr(frameHeader.Size(3)) & frameHeader.Flags & Chr(frame.Encoding) & frame.info
                D3Size = D3Size + 10 + 1 + Len(frame.info)

            Next


            ' WXXX layout: the UTF-16 description with its FF FE mark, two nulls, then the URL as
            ' single-byte text.
            For i = 1 To id3Info.nbWXXX
                frameHeader.Initialize()
                frame.Encoding = 1
                frame.info = ToUnicode(id3Info.WXXX(i - 1).Descr, Chr(255) & Chr(254)) & Chr(0) & Chr(0) & id3Info.WXXX(i - 1).data
                frameHeader.id = "WXXX"
                frameHeader.Flags = Chr(0) & Chr(0)

                bytes = BitsToHighFrame(Len(frame.info) + 1)

                frameHeader.Size(0) = bytes(0)
                frameHeader.Size(1) = bytes(1)
                frameHeader.Size(2) = bytes(2)
                frameHeader.Size(3) = bytes(3)

                ID3Str = ID3Str & frameHeader.id & Chr(frameHeader.Size(0)) & Chr(frameHeader.Size(1)) & Chr(frameHeader.Size(2)) & Chr(frameHeader.Size(3)) & frameHeader.Flags & Chr(frame.Encoding) & frame.info

                D3Size = D3Size + 10 + 1 + Len(frame.info)

            Next

            For i = 1 To id3Info.nbCOMM
                frameHeader.Initialize()
                ' Comments missing either a language or text are skipped, so the blank slot that
                ' ResetID3 leaves at index 0 is never written.
                If id3Info.COMM(i - 1).lng <> "" And id3Info.COMM(i - 1).comments <> "" Then

                    frame.Encoding = 1
                    ' Language code, UTF-16 description, two-null terminator, UTF-16 text.
                    ' ToUnicode of an empty description returns just FF FE.
                    frame.info = id3Info.COMM(i - 1).lng & ToUnicode(id3Info.COMM(i - 1).shortDesc, Chr(255) & Chr(254)) & Chr(0) & Chr(0) & ToUnicode(id3Info.COMM(i - 1).comments, Chr(255) & Chr(254))

                    frameHeader.id = "COMM"
                    frameHeader.Flags = Chr(0) & Chr(0)
                    bytes = BitsToHighFrame(Len(frame.info) + 1)

                    frameHeader.Size(0) = bytes(0)
                    frameHeader.Size(1) = bytes(1)
                    frameHeader.Size(2) = bytes(2)
                    frameHeader.Size(3) = bytes(3)
                    ID3Str = ID3Str & frameHeader.id & Chr(frameHeader.Size(0)) & Chr(frameHeader.Size(1)) & Chr(frameHeader.Size(2)) & Chr(frameHeader.Size(3)) & frameHeader.Flags & Chr(frame.Encoding) & frame.info
                    D3Size = D3Size + 10 + 1 + Len(frame.info)

                End If

            Next

            For i = 1 To id3Info.nbUSLT
                frameHeader.Initialize()
                ' Same layout and the same skip rule as COMM.
                If id3Info.USLT(i - 1).lng <> "" And id3Info.USLT(i - 1).comments <> "" Then

                    frame.Encoding = 1
                    frame.info = id3Info.USLT(i - 1).lng & ToUnicode(id3Info.USLT(i - 1).shortDesc, Chr(255) & Chr(254)) & Chr(0) & Chr(0) & ToUnicode(id3Info.USLT(i - 1).comments, Chr(255) & Chr(254))
                    frameHeader.id = "USLT"
                    frameHeader.Flags = Chr(0) & Chr(0)
                    bytes = BitsToHighFrame(Len(frame.info) + 1)

                    frameHeader.Size(0) = bytes(0)
                    frameHeader.Size(1) = bytes(1)
                    frameHeader.Size(2) = bytes(2)
                    frameHeader.Size(3) = bytes(3)
                    ID3Str = ID3Str & frameHeader.id & Chr(frameHeader.Size(0)) & Chr(frameHeader.Size(1)) & Chr(frameHeader.Size(2)) & Chr(frameHeader.Size(3)) & frameHeader.Flags & Chr(frame.Encoding) & frame.info
                    D3Size = D3Size + 10 + 1 + Len(frame.info)

                End If
            Next

            For i = 1 To id3Info.nbAPIC

                frameHeader.Initialize()
                frame.Encoding = 0

                ' Pictures are written with encoding 0: MIME type, null, type byte, description,
                ' null, then the raw bytes from sPicture_Data. The Image held in Picture_Data is
                ' not written.
                frame.info = id3Info.APIC(i - 1).Type_Mime & Chr(0) & Chr(id3Info.APIC(i - 1).Picture_Type) & id3Info.APIC(i - 1).Picture_Descr & Chr(0) & id3Info.APIC(i - 1).sPicture_Data

                frameHeader.id = "APIC"
                frameHeader.Flags = Chr(0) & Chr(0)
                bytes = BitsToHighFrame(Len(frame.info) + 1)

                frameHeader.Size(0) = bytes(0)
                frameHeader.Size(1) = bytes(1)
                frameHeader.Size(2) = bytes(2)
                frameHeader.Size(3) = bytes(3)
                ID3Str = ID3Str & frameHeader.id & Chr(frameHeader.Size(0)) & Chr(frameHeader.Size(1)) & Chr(frameHeader.Size(2)) & Chr(frameHeader.Size(3)) & frameHeader.Flags & Chr(frame.Encoding) & frame.info

                D3Size = D3Size + 10 + 1 + Len(frame.info)
            Next

            For i = 1 To id3Info.nbUNKN
                frameHeader.Initialize()
                ' Unknown frames are written again with their stored encoding byte and body; their
                ' original flags are replaced by zeros.
                frame = id3Info.UNKN(i - 1).data
                frameHeader.id = id3Info.UNKN(i - 1).Tag
                frameHeader.Flags = Chr(0) & Chr(0)

                bytes = BitsToHighFrame(Len(frame.info) + 1) ' length + 1 parameter = encode byte
                frameHeader.Size(0) = bytes(0)
                frameHeader.Size(1) = bytes(1)
                frameHeader.Size(2) = bytes(2)
                frameHeader.Size(3) = bytes(3)
                ID3Str = ID3Str & frameHeader.id & Chr(frameHeader.Size(0)) & Chr(frameHeader.Size(1)) & Chr(frameHeader.Size(2)) & Chr(frameHeader.Size(3)) & frameHeader.Flags & Chr(frame.Encoding) & frame.info
                D3Size = D3Size + 10 + 1 + Len(frame.info)
            Next

            ' Tag header: version 3.0, no flags, and D3Size, the total of the frames without these
            ' ten bytes, in synchsafe form. It is prepended to the frame string.
            Header.Initialize()
            Header.Identifier = "ID3"
            Header.version1 = 3
            Header.version2 = 0
            Header.Flags = 0
            bytes = BitsToHigh(D3Size)
            Header.Size(0) = bytes(0)
            Header.Size(1) = bytes(1)
            Header.Size(2) = bytes(2)
            Header.Size(3) = bytes(3)
            ID3Str = Header.Identifier & Chr(Header.version1) & Chr(Header.version2) & Chr(Header.Flags) & Chr(Header.Size(0)) & Chr(Header.Size(1)) & Chr(Header.Size(2)) & Chr(Header.Size(3)) & ID3Str


            '*******************************
            ' *** copy the actual audio track
            '*******************************

            sfile = Space(FileLen(Filename))
            ' The whole file is read into one string of the file's length, because FileGet fills
            ' the string's current length.
            FileOpen(1, Filename, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)

            FileGet(1, sfile)
            FileClose(1)

            ' Builds a timestamped backup name. The original is moved there, so the write below
            ' creates a new file with no bytes left over from a longer original.
            iGreyDate = Date.Now
            sLevel3Date = iGreyDate.ToString("yyMMMddhhmmss")
            My.Computer.FileSystem.MoveFile(Filename, (Filename & "." & sLevel3Date & ".bak"))

            ' When the original had an ID3v2 tag, its ten-byte header and iOrigSize bytes are
            ' skipped. An old tag of 1000 bytes leaves the audio starting at character 1011.
            If Header_original.Identifier = "ID3" Then '... replace tag
                sfile = Microsoft.VisualBasic.Mid(sfile, iOrigSize + 11)
            End If

            Try
                FileOpen(1, Filename, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)

                FilePut(1, ID3Str & sfile)
                FileClose(1)

                ' The backup is kept only when the CheckBox14 setting is ticked.
                If My.Forms.Settings.CheckBox14.Checked = False Then
                    My.Computer.FileSystem.DeleteFile(Filename & "." & sLevel3Date & ".bak")
                End If

            Catch ex As Exception
                FileClose(1) ' the new file may still be open when the write failed
                ' The backup is copied over whatever was written and then deleted, so the file
                ' ends up as it was before the call.
                My.Computer.FileSystem.CopyFile(Filename & "." & sLevel3Date & ".bak", Filename, True)
                My.Computer.FileSystem.DeleteFile(Filename & "." & sLevel3Date & ".bak")
                MessageBox.Show("Problem saving tag.  Original file retained.", Form1.sTagCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
            SaveId3 = True
        Else
            SaveId3 = False
        End If

    End Function


    ''' <summary>
    ''' Strips the ID3v2 tag at the front if the header marker is there, or otherwise a trailing
    ''' 128-byte ID3v1 block. When both exist, one call removes only the v2 tag. It uses the same
    ''' backup-and-restore scheme as SaveId3.
    ''' </summary>
    Public Sub RemoveId3() Implements ID3Parser.RemoveId3
        Dim sfile As String = ""
        Dim frameHeader As ID3v2FrameHeader
        Dim frameHeader2 As ID3v22FrameHeader
        Dim D3Size As Integer

        Dim Header As Id3v2Header
        Dim iGreyDate As Date
        Dim sLevel3Date As String = ""
        Dim FrontTagString As String
        Dim EndTagVersion1 As String
        EndTagVersion1 = Space(3)
        Header = New Id3v2Header
        frameHeader = New ID3v2FrameHeader
        frameHeader2 = New ID3v22FrameHeader
        FrontTagString = ""


        If (Exists(Filename)) Then
            FileOpen(1, Filename, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
            Header.Initialize()
            FileGet(1, Header.Identifier)

            FileGet(1, Header.version1)
            FileGet(1, Header.version2)
            FileGet(1, Header.Flags)
            FileGet(1, Header.Size)
            ' D3Size is the synchsafe tag size, which leaves out the ten header bytes already
            ' read.
            D3Size = BitsToLow(Header.Size)
            If Header.Identifier = "ID3" Then
                '*******************************
                ' *** copy the actual audio track
                '*******************************

                sfile = Space(D3Size)
                ' Reading D3Size bytes moves the position past the tag. The next read takes the
                ' remaining FileLen - D3Size - 10 bytes: the audio and anything after it.
                FileGet(1, sfile)


                sfile = Space(FileLen(Filename) - D3Size - 10)

                FileGet(1, sfile)
                FileClose(1)

                iGreyDate = Date.Now
                sLevel3Date = iGreyDate.ToString("yyMMMddhhmmss")
                ' The original is moved aside, so the remaining bytes go into a new file.
                My.Computer.FileSystem.MoveFile(Filename, (Filename & "." & sLevel3Date & ".bak"))


                Try
                    FileOpen(1, Filename, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)

                    FilePut(1, sfile)

                    FileClose(1)
                    If My.Forms.Settings.CheckBox14.Checked = False Then
                        My.Computer.FileSystem.DeleteFile(Filename & "." & sLevel3Date & ".bak")
                    End If

                Catch ex As Exception
                    FileClose(1) ' the new file may still be open when the write failed
                    My.Computer.FileSystem.CopyFile(Filename & "." & sLevel3Date & ".bak", Filename, True)
                    My.Computer.FileSystem.DeleteFile(Filename & "." & sLevel3Date & ".bak")
                    MessageBox.Show("Problem removing tag.  Original file retained.", Form1.sTagCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            Else
                ' No v2 header: the last 128 bytes are checked for the v1 marker, and without it
                ' the file is left untouched.
                FileGet(1, EndTagVersion1, FileLen(Filename) - 127)
                FileClose(1)
                If EndTagVersion1 = "TAG" Then

                    ' Keeps everything except the last 128 bytes.
                    sfile = Space(FileLen(Filename) - 128)

                    FileOpen(1, Filename, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.Shared)

                    FileGet(1, sfile, 1)
                    FileClose(1)

                    iGreyDate = Date.Now
                    sLevel3Date = iGreyDate.ToString("yyMMMddhhmmss")
                    My.Computer.FileSystem.MoveFile(Filename, (Filename & "." & sLevel3Date & ".bak"))

                    Try
                        FileOpen(1, Filename, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)

                        FilePut(1, sfile, 1)

                        FileClose(1)
                        If My.Forms.Settings.CheckBox14.Checked = False Then
                            My.Computer.FileSystem.DeleteFile(Filename & "." & sLevel3Date & ".bak")
                        End If

                    Catch ex As Exception
                        FileClose(1) ' the new file may still be open when the write failed
                        My.Computer.FileSystem.CopyFile(Filename & "." & sLevel3Date & ".bak", Filename, True)
                        My.Computer.FileSystem.DeleteFile(Filename & "." & sLevel3Date & ".bak")
                        MessageBox.Show("Problem removing tag.  Original file retained.", Form1.sTagCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try

                End If
            End If


        End If

    End Sub

#End Region

#Region "Private Functions"
    ''' <summary>
    ''' Estimates playing time in whole seconds as Int(audiosize * 8 / bitrate). audiodata is raw
    ''' bytes starting at or before the first audio frame, and audiosize is the number of audio
    ''' bytes. When the marker text appears near the start, the bitrate comes from that header's
    ''' byte and frame counts. Otherwise it comes from the first frame header's bitrate index.
    ''' Returns -1 for a bitrate index of 0 or 15.
    ''' </summary>
    Private Function getMP3Duration(ByVal audiodata As String, ByVal audiosize As Double) As Integer
        Dim I As Long
        Dim b As Byte
        Dim bitrate As Double
        Dim dur As Integer
        Dim frameSize As Integer
        Dim strGuess As String = Space(155)
        Dim output As String
        Dim HexData As String
        Dim B1 As String
        Dim VBRi As Integer
        Dim nbFrames As Double
        Dim nbBytes As Double
        Dim vbr As Byte
        Dim nSampleRate As Double
        Dim h2, h3 As Byte

        ' vbr starts at 2, meaning not yet decided. The first frame sync sets it to 1 or 0.
        vbr = 2
        I = Len(audiodata)
        Dim A As Long = 0
        While A < I
            A = A + 1
            b = Asc(Mid(audiodata, A, 1))

            ' A sync is a 255 byte followed by a byte whose top three bits are set. h2 and h3 keep
            ' the two header bytes after the 255.
            If b = 255 Then
                b = Asc(Mid(audiodata, A + 1, 1))
                If Mid(getBits(b), 1, 3) = "111" Then
                    If vbr = 2 Then

                        ' Only the first 155 bytes of the buffer are searched, ignoring case.
                        ' Whether the marker is found or not, the scan stops at this first sync.
                        strGuess = Mid(audiodata, 1, 155)
                        VBRi = InStr(1, LCase(strGuess), "xing")

                        If VBRi > 0 Then
                            h2 = Asc(Mid(audiodata, A + 1, 1))
                            h3 = Asc(Mid(audiodata, A + 2, 1))
                            vbr = 1
                            Exit While

                        End If
                        ' No marker: the fixed-bitrate path below will use this frame's header
                        ' bytes.
                        vbr = 0
                    End If


                    h2 = Asc(Mid(audiodata, A + 1, 1))
                    h3 = Asc(Mid(audiodata, A + 2, 1))
                    Exit While

                End If
            End If
        End While

        If vbr = 1 Then
            ' This second search is case-sensitive. The text is shifted so the marker sits at
            ' position 1, which puts the frame count at bytes 9 to 12 and the byte count at bytes
            ' 13 to 16, both big-endian.
            A = InStr(1, strGuess, "Xing")
            If A > 1 Then
                strGuess = Mid(strGuess, A, Len(strGuess) - (A - 1))
            End If

            output = Mid(strGuess, 13, 4)
            HexData = ""
            For A = 1 To Len(output)
                b = Asc(Mid(output, A, 1))
                HexData = HexData & getHex(b)

            Next
            ' Assigning "&H" plus the hex digits to a Double converts them as a hex literal. Bytes
            ' 00 00 27 10 give "&H00002710", which is 10000.
            nbBytes = "&H" & HexData
            output = Mid(strGuess, 9, 4)
            HexData = ""
            For A = 1 To Len(output)
                b = Asc(Mid(output, A, 1))
                HexData = HexData & getHex(b)

            Next
            nbFrames = "&H" & HexData
            ' Bits 5 and 6 of the third header byte select the sample rate: 00 gives 44100, 01
            ' gives 48000, and 10 or 11 give 32000.
            output = getBits(h3)

            output = Mid(output, 5, 2)

            If output = "00" Then
                nSampleRate = 44100
            End If
            If output = "01" Then
                nSampleRate = 48000
            End If
            If output = "10" Then
                nSampleRate = 32000
            End If
            If output = "11" Then
                nSampleRate = 32000
            End If
            ' Zero or negative counts fall back to the fixed-bitrate path below.
            If nbBytes <= 0 Or nbFrames <= 0 Then
                vbr = 0
            End If

        End If
        If vbr = 1 Then
            ' Average frame bytes times sample rate / 144 / 1000 gives kilobits per second. For
            ' 4,180,000 bytes in 10,000 frames at 44100, frameSize is 418 and 418 * 44100 / 144 /
            ' 1000 rounds to 128. The bitrate is then 128000, and 4,180,000 audio bytes give
            ' Int(261.25) = 261.
            frameSize = Math.Round(nbBytes / nbFrames, 0)
            dur = Math.Round(frameSize * nSampleRate / 144 / 1000, 0)
            bitrate = dur * Val(1000)
            Return Int(audiosize * Val(8) / bitrate)
        Else
            ' In the bit string of the second header byte, characters 4 and 5 give the MPEG
            ' version and characters 6 and 7 the layer. The top four bits of the third byte are
            ' the bitrate index.
            output = Mid(getBits(h2), 4, 2)
            B1 = Mid(getBits(h2), 6, 2)
            HexData = Mid(getBits(h3), 1, 4)
            Dim nBitRates(14) As Double

            ' Indexes 0000 and 1111 have no table entry, so -1 is returned.
            If HexData = "0000" Or HexData = "1111" Then
                Return -1
            End If

            ' For header bytes FB 90: FB is 11111011, so version 11 with layer 01 picks
            ' nBitRates3. 90 gives the index 1001, which is 9, and entry 8 is 128000, so 4,000,000
            ' bytes give Int(250) = 250 seconds.
            If (output = "11") Then 'MPEG version 1
                If (B1 = "11") Then 'Layer 1
                    nBitRates = nBitRates1
                ElseIf (B1 = "10") Then 'Layer 2
                    nBitRates = nBitRates2
                ElseIf (B1 = "01") Then 'Layer 3
                    nBitRates = nBitRates3
                Else
                    nBitRates = nBitRates1
                End If
            ElseIf (output = "10") Then 'MPEG version 2
                If (B1 = "11") Then 'Layer 1
                    nBitRates = nBitRates4
                ElseIf (B1 = "10") Then 'Layer 2
                    nBitRates = nBitRates5
                ElseIf (B1 = "01") Then 'Layer 3
                    nBitRates = nBitRates5
                Else
                    nBitRates = nBitRates4
                End If
            ElseIf (output = "00") Then 'MPEG version 2.5
                nBitRates = nBitRates5 ' Layer 3 only, with the MPEG 2 rates
            Else
                nBitRates = nBitRates1

            End If
            ' The tables start at index 1, hence the minus one.
            bitrate = nBitRates(BinStringToInt(HexData) - 1)
            Return Int(audiosize * Val(8) / bitrate)
        End If

    End Function

    ''' <summary>
    ''' Converts a string of 0 and 1 digits to its value, reading from the rightmost digit with
    ''' weights 1, 2, 4 and so on. Any non-zero digit counts as set. "1001" gives 9, and an empty
    ''' string gives 0.
    ''' </summary>
    Private Function BinStringToInt(ByVal Bin As String) As Integer
        Dim Bin3 As Integer = 0
        Dim Bin2 As Integer = Len(Bin)
        Dim Bin4 As Integer = 0
        Dim Bin1 As Integer = 0

        For Bin1 = 1 To Bin2
            Bin4 = Val(Mid(Bin, Bin2, 1))
            Bin2 = Bin2 - 1
            If Bin4 <> "0" Then
                Bin3 = Bin3 + (2 ^ (Bin1 - 1))
            End If
        Next
        Return Bin3
    End Function


    ''' <summary>
    ''' Returns the byte as an eight-character binary string, most significant bit first. It counts
    ''' from zero up to byByte in an eight-slot binary counter where slot 7 is the lowest bit. Each
    ''' step sets the rightmost zero slot and clears the slots to its right. 5 gives "00000101" and
    ''' 251 gives "11111011".
    ''' </summary>
    Private Function getBits(ByVal byByte As Byte) As String
        Dim byteResult(7) As Byte
        Dim intCounter As Integer
        Dim byteSlot As Byte
        Dim bFlag As Boolean
        Dim output As String

        For intCounter = 1 To byByte
            byteSlot = 7
            bFlag = False

            While Not bFlag

                If byteResult(byteSlot) = 0 Then
                    byteResult(byteSlot) = 1
                    bFlag = True
                    'Set all bytes to left to 0
                    If byteSlot < 7 Then
                        Dim i As Integer
                        For i = byteSlot + 1 To 7
                            byteResult(i) = 0
                        Next
                    End If
                Else
                    byteSlot = byteSlot - 1
                    If byteSlot < 0 Then
                        Exit For
                    End If
                End If
            End While
        Next

        output = ""
        Dim i2 As Integer

        For i2 = 0 To 7
            output = output + Trim(Str(byteResult(i2)))
        Next

        Return output



    End Function

    ''' <summary>
    ''' Returns two upper-case hex digits for a byte, zero-padded: 10 gives "0A" and 255 gives "FF".
    ''' </summary>
    Private Function getHex(ByVal byByte As Byte) As String
        Dim HexData As String
        Dim byTemp As Byte

        byTemp = byByte
        HexData = Hex(byTemp)

        If Len(HexData) = 1 Then
            HexData = "0" & HexData
        End If

        Return HexData
    End Function


#End Region
#Region "Properties"
    ''' <summary>
    ''' Number of loaded pictures. Valid indexes for the picture accessors run from 0 to this count
    ''' minus 1.
    ''' </summary>
    Public Function Get_nbAPIC() As Short
        Get_nbAPIC = id3Info.nbAPIC
    End Function

    ''' <summary>
    ''' Returns the Image stored by set_Picture. Dispatch never fills this field, so after GetId3 it
    ''' holds nothing until set_Picture is called.
    ''' </summary>
    Public Function get_Picture(ByVal index As Short) As Image
        get_Picture = id3Info.APIC(index).Picture_Data
    End Function
    ''' <summary>
    ''' Appends a blank picture at index nbAPIC, the old count, for the caller to fill through the
    ''' indexed properties. The other add methods follow the same pattern.
    ''' </summary>
    Public Sub add_APIC()
        ReDim Preserve id3Info.APIC(id3Info.nbAPIC)
        id3Info.nbAPIC = id3Info.nbAPIC + 1
    End Sub
    ''' <summary>
    ''' The indexed accessors read and write the given slot directly. After ResetID3, index 0
    ''' reaches the spare blank slot even though the count is 0.
    ''' </summary>
    Public Property PictureType(ByVal index As Short) As Short
        Get
            PictureType = id3Info.APIC(index).Picture_Type
        End Get
        Set(ByVal Value As Short)
            id3Info.APIC(index).Picture_Type = Value
        End Set
    End Property
    Public Property PictureDescr(ByVal index As Short) As String
        Get
            PictureDescr = id3Info.APIC(index).Picture_Descr
        End Get
        Set(ByVal Value As String)
            id3Info.APIC(index).Picture_Descr = Value
        End Set
    End Property
    Public Property PictureMIME(ByVal index As Short) As String
        Get
            PictureMIME = id3Info.APIC(index).Type_Mime
        End Get
        Set(ByVal Value As String)
            id3Info.APIC(index).Type_Mime = Value
        End Set
    End Property
    Public Sub set_Picture(ByVal index As Short, ByVal Value As Image)
        id3Info.APIC(index).Picture_Data = Value
    End Sub
    ''' <summary>
    ''' Raw picture bytes, one character per byte; SaveId3 writes exactly this after the
    ''' description.
    ''' </summary>
    Public Property PictureData(ByVal index As Short) As String
        Get
            PictureData = id3Info.APIC(index).sPicture_Data
        End Get
        Set(ByVal Value As String)
            id3Info.APIC(index).sPicture_Data = Value
        End Set
    End Property
    ''' <summary>
    ''' Shifts later entries down one place and shrinks the array to the new count, keeping at least
    ''' one slot. With three pictures, removing index 0 moves entry 1 to 0 and entry 2 to 1, leaving
    ''' a count of 2 and two slots.
    ''' </summary>
    Public Sub remove_APIC(ByVal index As Short)
        Dim i As Integer

        For i = index + 1 To id3Info.nbAPIC - 1
            id3Info.APIC(i - 1) = id3Info.APIC(i)
        Next
        id3Info.nbAPIC = id3Info.nbAPIC - 1
        ReDim Preserve id3Info.APIC(max(id3Info.nbAPIC - 1, 0))
    End Sub

    '_________________________________________________________________________________________

    Public ReadOnly Property nbCOMM() As Short
        Get
            nbCOMM = id3Info.nbCOMM
        End Get
    End Property


    Public Sub add_COMM()
        ReDim Preserve id3Info.COMM(id3Info.nbCOMM)
        id3Info.nbCOMM = id3Info.nbCOMM + 1
    End Sub
    Public Property COMMLanguage(ByVal index As Short) As String
        Get
            COMMLanguage = id3Info.COMM(index).lng
        End Get
        Set(ByVal Value As String)
            id3Info.COMM(index).lng = Value
        End Set
    End Property
    Public Property COMMDesc(ByVal index As Short) As String
        Get
            COMMDesc = id3Info.COMM(index).shortDesc
        End Get
        Set(ByVal Value As String)
            id3Info.COMM(index).shortDesc = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 0 of this list is what GetComment returns.
    ''' </summary>
    Public Property COMM(ByVal index As Short) As String
        Get
            COMM = id3Info.COMM(index).comments
        End Get
        Set(ByVal Value As String)
            id3Info.COMM(index).comments = Value
        End Set
    End Property
    ''' <summary>
    ''' Same shift-and-shrink scheme as remove_APIC.
    ''' </summary>
    Public Sub remove_COMM(ByVal index As Short)
        Dim i As Integer
        For i = index + 1 To id3Info.nbCOMM - 1
            id3Info.COMM(i - 1) = id3Info.COMM(i)
        Next
        id3Info.nbCOMM = id3Info.nbCOMM - 1
        ReDim Preserve id3Info.COMM(max(id3Info.nbCOMM - 1, 0))
    End Sub

    '_________________________________________________________________________________________
    Public Function get_nbUSLT() As Short
        get_nbUSLT = id3Info.nbUSLT
    End Function

    Public Function get_USLTDesc(ByVal index As Short) As String
        get_USLTDesc = id3Info.USLT(index).shortDesc
    End Function
    Public Function get_USLTlanguage(ByVal index As Short) As String
        get_USLTlanguage = id3Info.USLT(index).lng
    End Function
    Public Function get_USLT(ByVal index As Short) As String
        get_USLT = id3Info.USLT(index).comments
    End Function
    Public Sub add_USLT()
        ReDim Preserve id3Info.USLT(id3Info.nbUSLT)
        id3Info.nbUSLT = id3Info.nbUSLT + 1
    End Sub
    Public Sub set_USLTLanguage(ByVal index As Short, ByVal Value As String)
        id3Info.USLT(index).lng = Value
    End Sub
    Public Sub set_USLTDesc(ByVal index As Short, ByVal Value As String)
        id3Info.USLT(index).shortDesc = Value
    End Sub
    Public Sub set_USLT(ByVal index As Short, ByVal Value As String)
        id3Info.USLT(index).comments = Value
    End Sub
    Public Sub remove_USLT(ByVal index As Short)
        Dim i As Integer
        For i = index + 1 To id3Info.nbUSLT - 1
            id3Info.USLT(i - 1) = id3Info.USLT(i)
        Next
        id3Info.nbUSLT = id3Info.nbUSLT - 1
        ReDim Preserve id3Info.USLT(max(id3Info.nbUSLT - 1, 0))
    End Sub
    '_________________________________________________________________________________________


    Public Function get_nbTXXX() As Short
        get_nbTXXX = id3Info.nbTXXX
    End Function
    Public Function get_TXXXDesc(ByVal index As Short) As String
        get_TXXXDesc = id3Info.TXXX(index).Descr
    End Function
    Public Function get_TXXX(ByVal index As Short) As String
        get_TXXX = id3Info.TXXX(index).data
    End Function
    '_________________________________________________________________________________________


    Public Function get_nbWXXX() As Short
        get_nbWXXX = id3Info.nbWXXX
    End Function
    Public Function get_WXXXDesc(ByVal index As Short) As String
        get_WXXXDesc = id3Info.WXXX(index).Descr
    End Function
    Public Function get_WXXX(ByVal index As Short) As String
        get_WXXX = id3Info.WXXX(index).data
    End Function


    '_________________________________________________________________________________________
    Public Sub add_TXXX()
        ReDim Preserve id3Info.TXXX(id3Info.nbTXXX)
        id3Info.nbTXXX = id3Info.nbTXXX + 1
    End Sub
    Public Sub set_TXXXDesc(ByVal index As Short, ByVal Value As String)
        id3Info.TXXX(index).Descr = Value
    End Sub
    Public Sub set_TXXX(ByVal index As Short, ByVal Value As String)
        id3Info.TXXX(index).data = Value
    End Sub
    Public Sub remove_TXXX(ByVal index As Short)
        Dim i As Integer
        For i = index + 1 To id3Info.nbTXXX - 1
            id3Info.TXXX(i - 1) = id3Info.TXXX(i)
        Next
        id3Info.nbTXXX = id3Info.nbTXXX - 1
        ReDim Preserve id3Info.TXXX(max(id3Info.nbTXXX - 1, 0))
    End Sub
    '_________________________________________________________________________________________
    Public Sub add_WXXX()
        ReDim Preserve id3Info.WXXX(id3Info.nbWXXX)
        id3Info.nbWXXX = id3Info.nbWXXX + 1
    End Sub
    Public Sub set_WXXXDesc(ByVal index As Short, ByVal Value As String)
        id3Info.WXXX(index).Descr = Value
    End Sub
    Public Sub set_WXXX(ByVal index As Short, ByVal Value As String)
        id3Info.WXXX(index).data = Value
    End Sub
    Public Sub remove_WXXX(ByVal index As Short)
        Dim i As Integer
        For i = index + 1 To id3Info.nbWXXX - 1
            id3Info.WXXX(i - 1) = id3Info.WXXX(i)
        Next
        id3Info.nbWXXX = id3Info.nbWXXX - 1
        ReDim Preserve id3Info.WXXX(max(id3Info.nbWXXX - 1, 0))
    End Sub
    '_________________________________________________________________________________________
    Public Function get_nbUNKN() As Short
        get_nbUNKN = id3Info.nbUNKN
    End Function

    Public Function get_UNKNTag(ByVal index As Short) As String
        get_UNKNTag = id3Info.UNKN(index).Tag
    End Function

    ''' <summary>
    ''' Rebuilds the stored frame body with the encoding byte as its first character, the form that
    ''' set_UNKN takes apart.
    ''' </summary>
    Public Function get_UNKN(ByVal index As Short) As String
        get_UNKN = Chr(id3Info.UNKN(index).data.Encoding) & id3Info.UNKN(index).data.info
    End Function

    Public Sub add_UNKN()
        ReDim Preserve id3Info.UNKN(id3Info.nbUNKN)

        id3Info.nbUNKN = id3Info.nbUNKN + 1
    End Sub
    Public Sub set_UNKNTag(ByVal index As Short, ByVal Value As String)
        id3Info.UNKN(index).Tag = Value
    End Sub
    ''' <summary>
    ''' Splits a value in get_UNKN's form: the first character's code becomes the encoding byte and
    ''' the rest becomes the body.
    ''' </summary>
    Public Sub set_UNKN(ByVal index As Short, ByVal Value As String)
        id3Info.UNKN(index).data.Encoding = Asc(Microsoft.VisualBasic.Left(Value, 1))
        id3Info.UNKN(index).data.info = Microsoft.VisualBasic.Mid(Value, 2)
    End Sub
    Public Sub remove_UNKN(ByVal index As Short)
        Dim i As Integer
        For i = index + 1 To id3Info.nbUNKN - 1
            id3Info.UNKN(i - 1) = id3Info.UNKN(i)
        Next
        id3Info.nbUNKN = id3Info.nbUNKN - 1
        ReDim Preserve id3Info.UNKN(max(id3Info.nbUNKN - 1, 0))
    End Sub
    '_________________________________________________________________________________________
#End Region
#Region "generic property"
#Region " T  W  "
    ''' <summary>
    ''' Adds a text frame only when the value is non-empty and the id has three or four characters
    ''' and starts with T in either case. Any other input is ignored. The id is stored upper-case,
    ''' which is what every lookup compares against.
    ''' </summary>
    Private Sub add_TTAG(ByVal sTag As String, ByVal data As String)

        If data = "" Or (Not Len(sTag) = 3 And Not Len(sTag) = 4) Or Not UCase(sTag) Like "T*" Then
            Exit Sub
        End If
        ReDim Preserve id3Info.TTAG(id3Info.nbTTAG)

        id3Info.TTAG(id3Info.nbTTAG).Tag = UCase(sTag)
        id3Info.TTAG(id3Info.nbTTAG).data = data
        id3Info.nbTTAG = id3Info.nbTTAG + 1
    End Sub
    ''' <summary>
    ''' Removes the first entry whose id matches ignoring case, shifting the rest down and keeping
    ''' at least one slot. An id with no value returns at once.
    ''' </summary>
    Private Sub remove_TTAG(ByVal sTag As String)
        If TTAG(sTag) = "" Then Exit Sub
        Dim i As Integer
        Dim j As Integer
        For i = 0 To id3Info.nbTTAG - 1
            If UCase(sTag) = id3Info.TTAG(i).Tag Then
                For j = i + 1 To id3Info.nbTTAG - 1
                    id3Info.TTAG(j - 1) = id3Info.TTAG(j)
                Next
                id3Info.nbTTAG = id3Info.nbTTAG - 1
                ReDim Preserve id3Info.TTAG(max(id3Info.nbTTAG - 1, 0))
                Return
            End If
        Next
    End Sub
    ''' <summary>
    ''' Looks up a frame id ignoring case; a missing id reads as "". Setting "" deletes the frame,
    ''' and setting an existing id replaces its value. Any other id goes through add_TTAG's checks,
    ''' so TTAG("tit2") = "x" is stored under "TIT2" while an id such as "ABCD" is ignored.
    ''' </summary>
    Public Property TTAG(ByVal sTag As String) As String
        Get
            Dim i As Integer
            For i = 1 To id3Info.nbTTAG
                If UCase(sTag) = id3Info.TTAG(i - 1).Tag Then
                    TTAG = id3Info.TTAG(i - 1).data
                    Exit Property
                End If
            Next
            TTAG = ""
        End Get
        Set(ByVal data As String)
            Dim i As Integer
            If data = "" Then
                remove_TTAG(sTag)
                Exit Property
            End If
            If TTAG(sTag) <> "" Then
                For i = 1 To id3Info.nbTTAG
                    If UCase(sTag) = id3Info.TTAG(i - 1).Tag Then
                        id3Info.TTAG(i - 1).data = data
                        Exit Property
                    End If
                Next
            Else
                add_TTAG(sTag, data)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Requires a non-empty value and a four-character id starting with W. Unlike add_TTAG, it
    ''' refuses three-character ids.
    ''' </summary>
    Private Sub add_WTAG(ByVal sTag As String, ByVal data As String)
        If data = "" Or Not Len(sTag) = 4 Or Not UCase(sTag) Like "W*" Then
            Exit Sub
        End If
        ReDim Preserve id3Info.WTAG(id3Info.nbWTAG)
        id3Info.WTAG(id3Info.nbWTAG).Tag = UCase(sTag)
        id3Info.WTAG(id3Info.nbWTAG).data = data
        id3Info.nbWTAG = id3Info.nbWTAG + 1
    End Sub
    ''' <summary>
    ''' The value includes the leading encoding character that Dispatch keeps for URL frames; the
    ''' result is "" when the id is absent.
    ''' </summary>
    Public Function get_WTAG(ByVal sTag As String) As String
        Dim i As Integer
        For i = 1 To id3Info.nbWTAG
            If UCase(sTag) = id3Info.WTAG(i - 1).Tag Then
                get_WTAG = id3Info.WTAG(i - 1).data
                Exit Function
            End If
        Next
        get_WTAG = ""
    End Function
    Private Sub remove_WTAG(ByVal sTag As String)
        If get_WTAG(sTag) = "" Then Exit Sub
        Dim i As Integer
        Dim j As Integer
        For i = 0 To id3Info.nbWTAG - 1
            If UCase(sTag) = id3Info.WTAG(i).Tag Then
                For j = i + 1 To id3Info.nbWTAG - 1
                    id3Info.WTAG(j - 1) = id3Info.WTAG(j)
                Next
                id3Info.nbWTAG = id3Info.nbWTAG - 1
                ReDim Preserve id3Info.WTAG(max(id3Info.nbWTAG - 1, 0))
                Return
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same delete, replace and add rules as the TTAG setter.
    ''' </summary>
    Public Sub set_WTAG(ByVal sTag As String, ByVal data As String)
        Dim i As Integer
        If data = "" Then
            remove_WTAG(sTag)
            Exit Sub
        End If
        If get_WTAG(sTag) <> "" Then
            For i = 1 To id3Info.nbWTAG
                If UCase(sTag) = id3Info.WTAG(i - 1).Tag Then
                    id3Info.WTAG(i - 1).data = data
                    Exit Sub
                End If
            Next
        Else
            add_WTAG(sTag, data)
        End If
    End Sub
#End Region
#Region "Get"
    ''' <summary>
    ''' Prefers the 2.3/2.4 id and falls back to the three-character 2.2 id. The other Get methods
    ''' below use the same order.
    ''' </summary>
    Public Function GetTitle() As String Implements ID3Parser.GetTitle
        Dim tmp As String
        tmp = TTAG("TIT2")
        If tmp = "" Then tmp = TTAG("TT2")
        GetTitle = tmp
    End Function
    ''' <summary>
    ''' Returns the text in slot 0 of the COMM list. That slot exists even when no comment was
    ''' loaded, and its text is then unset.
    ''' </summary>
    Public Function GetComment() As String Implements ID3Parser.GetComment

        Dim tmp As String
        tmp = COMM(0)

        GetComment = tmp
    End Function
    Public Function GetArtist() As String Implements ID3Parser.GetArtist
        Dim tmp As String
        tmp = TTAG("TPE1")
        If tmp = "" Then tmp = TTAG("TP1")

        GetArtist = tmp
    End Function
    Public Function GetTrack() As String Implements ID3Parser.GetTrack
        Dim tmp As String
        tmp = TTAG("TRCK")
        If tmp = "" Then tmp = TTAG("TRK")
        GetTrack = tmp
    End Function
    Public Function GetYear() As String Implements ID3Parser.GetYear
        Dim tmp As String
        tmp = TTAG("TYER")
        If tmp = "" Then tmp = TTAG("TYE")
        GetYear = tmp
    End Function
    Public Function GetAlbum() As String Implements ID3Parser.GetAlbum
        Dim tmp As String
        tmp = TTAG("TALB")
        If tmp = "" Then tmp = TTAG("TAL")
        GetAlbum = tmp
    End Function
    Public Function GetGenre() As String Implements ID3Parser.GetGenre
        Dim tmp As String
        tmp = TTAG("TCON")
        If tmp = "" Then tmp = TTAG("TCO")
        GetGenre = tmp
    End Function
    ''' <summary>
    ''' Returns sLength exactly as GetId3 left it: a computed number of seconds, -1, or the TLEN
    ''' text.
    ''' </summary>
    Public Function GetLength() As String Implements ID3Parser.GetLength

        '     TLEN         (Frame: "TLEN")    Song Length
        'This purpose of this Frame is to determine the specific length of the song. It's values represents the length of the song in ms.

        GetLength = sLength
    End Function
#End Region
    Public Function Version() As String Implements ID3Parser.Version
        Return PLUGIN_Version
    End Function
    Public Function Name() As String Implements ID3Parser.Name
        Return PLUGIN_Fullname
    End Function
    Public Function NameShort() As String Implements ID3Parser.NameShort
        Return PLUGIN_Shortname
    End Function
    Public Function Description() As String Implements ID3Parser.Description
        Return ""
    End Function
#End Region

    ''' <summary>
    ''' Returns the larger of two integers. The remove methods use it so that shrinking never leaves
    ''' fewer than one array slot.
    ''' </summary>
    Public Function max(ByVal a As Integer, ByVal b As Integer) As Integer
        If a > b Then
            Return a
        Else
            Return b
        End If
    End Function

    ''' <summary>
    ''' Encodes text as UTF-16 with the given two-character byte-order mark in front, one character
    ''' per byte, so it can be joined into frame strings. With FF FE, "Hi" becomes FF FE 48 00 69
    ''' 00, and FE FF swaps each byte pair. An empty value yields only the mark; any other mark
    ''' returns 0, which becomes "0".
    ''' </summary>
    Private Function ToUnicode(ByVal Value As String, ByVal BOM As String) As String
        Dim s, S1 As String
        Dim i As Integer
        S = ""
        S1 = ""
        Dim U As Byte()
        If Value = vbNullString Then
            Return BOM
        End If
        Select Case BOM

            Case Chr(255) & Chr(254)
                U = System.Text.Encoding.Unicode.GetBytes(Value)
                For i = 0 To UBound(U)
                    S = S & Chr(U(i))
                Next

                Return BOM & S
            Case Chr(254) & Chr(255)
                U = System.Text.Encoding.Unicode.GetBytes(Value)
                For i = 0 To UBound(U)
                    S = S & Chr(U(i))
                Next
                For i = 1 To Len(S) Step 2
                    S1 = S1 & Microsoft.VisualBasic.Right(Mid(S, i, 2), 1) & Microsoft.VisualBasic.Left(Mid(S, i, 2), 1)
                Next

                Return BOM & S1
        End Select
        Return 0

    End Function
    ''' <summary>
    ''' Reverse of ToUnicode. The first two characters are the mark, and the rest become bytes by
    ''' character code, decoded as UTF-16LE after swapping pairs for FE FF. Any other mark returns
    ''' "". A value holding only the mark gives an empty byte array and so "".
    ''' </summary>
    Private Function FromUnicode(ByVal Value As String) As String
        Dim i As Integer
        Dim s As String = ""
        Dim s1 As String = ""
        Dim bom As String = ""
        Dim sval As String = ""
        Dim a As Byte()

        sval = Microsoft.VisualBasic.Mid(Value, 3)
        bom = Microsoft.VisualBasic.Left(Value, 2)
        Select Case bom

            Case Chr(255) & Chr(254)
                ReDim a(Len(sval) - 1)
                For i = 0 To Len(sval) - 1
                    a(i) = Asc(Mid(sval, i + 1, 1))
                Next
                s1 = System.Text.Encoding.Unicode.GetString(a)
            Case Chr(254) & Chr(255)
                For i = 1 To Len(sval) Step 2
                    s = s & Microsoft.VisualBasic.Right(Mid(sval, i, 2), 1) & Microsoft.VisualBasic.Left(Mid(sval, i, 2), 1)
                Next
                ReDim a(Len(s) - 1)
                For i = 0 To Len(s) - 1
                    a(i) = Asc(Mid(s, i + 1, 1))
                Next
                s1 = System.Text.Encoding.Unicode.GetString(a)

        End Select

        Return s1
    End Function

    Private Function Exists(ByVal strFilename As String) As Boolean
        Exists = My.Computer.FileSystem.FileExists(strFilename)
    End Function

    ''' <summary>
    ''' Id and value pair used by the TTAG and WTAG lists; the ids are stored upper-case.
    ''' </summary>
    Private Structure TEXTTAG
        Dim Tag As String
        Dim data As String
    End Structure

    ''' <summary>
    ''' Description and value of a TXXX or WXXX frame, both stored decoded.
    ''' </summary>
    Private Structure XXXTAG
        Dim Descr As String
        Dim data As String
    End Structure

    ''' <summary>
    ''' An opaque frame: its id plus the encoding byte and body exactly as read.
    ''' </summary>
    Private Structure UNKN_id3
        Dim Tag As String
        Dim data As ID3v2Frame
    End Structure

    ''' <summary>
    ''' Maps a frame id to a case label for Dispatch: "TIT2" gives "TEXT", "WCOM" gives "WEBL", and
    ''' "WXXX" or "comm" come back upper-cased as "WXXX" and "COMM".
    ''' </summary>
    Private Function GetTypeTag(ByVal sTag As String) As String
        If Microsoft.VisualBasic.Left(UCase(sTag), 1) = "T" And UCase(sTag) <> "TXXX" Then
            GetTypeTag = "TEXT"
        ElseIf Microsoft.VisualBasic.Left(UCase(sTag), 1) = "W" And UCase(sTag) <> "WXXX" Then
            GetTypeTag = "WEBL"
        Else
            GetTypeTag = UCase(sTag)
        End If

    End Function

    ''' <summary>
    ''' Decodes a four-byte synchsafe size. The last byte is added whole, and the low seven bits of
    ''' bytes 2, 1 and 0 are weighted by 128, 16384 and 2097152; the top bits of those three bytes
    ''' are ignored. 00 00 02 01 gives 2 * 128 + 1 = 257.
    ''' </summary>
    Private Function BitsToLow(ByVal Size() As Byte) As Integer

        Dim nSize As Integer = CInt(Size(3))

        If Size(2) Then
            If Size(2) And 1 Then
                nSize = nSize + 128
            End If
            If Size(2) And 2 Then
                nSize = nSize + 256
            End If
            If Size(2) And 4 Then
                nSize = nSize + 512
            End If
            If Size(2) And 8 Then
                nSize = nSize + 1024
            End If
            If Size(2) And 16 Then
                nSize = nSize + 2048
            End If
            If Size(2) And 32 Then
                nSize = nSize + 4096
            End If
            If Size(2) And 64 Then
                nSize = nSize + 8192
            End If
        End If

        If Size(1) Then
            If Size(1) And 1 Then
                nSize = nSize + 16384
            End If
            If Size(1) And 2 Then
                nSize = nSize + 32768
            End If
            If Size(1) And 4 Then
                nSize = nSize + 65536
            End If
            If Size(1) And 8 Then
                nSize = nSize + 131072
            End If
            If Size(1) And 16 Then
                nSize = nSize + 262144
            End If
            If Size(1) And 32 Then
                nSize = nSize + 524288
            End If
            If Size(1) And 64 Then
                nSize = nSize + 1048576
            End If
        End If

        If Size(0) Then
            If Size(0) And 1 Then
                nSize = nSize + 2097152
            End If
            If Size(0) And 2 Then
                nSize = nSize + 4194304
            End If
            If Size(0) And 4 Then
                nSize = nSize + 8388608
            End If
            If Size(0) And 8 Then
                nSize = nSize + 16777216
            End If
            If Size(0) And 16 Then
                nSize = nSize + 33554432
            End If
            If Size(0) And 32 Then
                nSize = nSize + 67108864
            End If
            If Size(0) And 64 Then
                nSize = nSize + 134217728
            End If
        End If


        Return nSize

    End Function

    ''' <summary>
    ''' Inverse of BitsToLow: it splits the low 28 bits into four seven-bit groups, highest first,
    ''' so that every byte stays below 128. 257 gives 00 00 02 01, and bits above the 28th are
    ''' dropped.
    ''' </summary>
    Private Function BitsToHigh(ByVal Size As Integer) As Byte()
        Dim array1(3) As Byte

        If Size And 1 Then array1(3) = 1
        If Size And 2 Then array1(3) = array1(3) + 2
        If Size And 4 Then array1(3) = array1(3) + 4
        If Size And 8 Then array1(3) = array1(3) + 8
        If Size And 16 Then array1(3) = array1(3) + 16
        If Size And 32 Then array1(3) = array1(3) + 32
        If Size And 64 Then array1(3) = array1(3) + 64

        If Size And 128 Then array1(2) = 1
        If Size And 256 Then array1(2) = array1(2) + 2
        If Size And 512 Then array1(2) = array1(2) + 4
        If Size And 1024 Then array1(2) = array1(2) + 8
        If Size And 2048 Then array1(2) = array1(2) + 16
        If Size And 4096 Then array1(2) = array1(2) + 32
        If Size And 8192 Then array1(2) = array1(2) + 64

        If Size And 16384 Then array1(1) = 1
        If Size And 32768 Then array1(1) = array1(1) + 2
        If Size And 65536 Then array1(1) = array1(1) + 4
        If Size And 131072 Then array1(1) = array1(1) + 8
        If Size And 262144 Then array1(1) = array1(1) + 16
        If Size And 524288 Then array1(1) = array1(1) + 32
        If Size And 1048576 Then array1(1) = array1(1) + 64

        If Size And 2097152 Then array1(0) = 1
        If Size And 4194304 Then array1(0) = array1(0) + 2
        If Size And 8388608 Then array1(0) = array1(0) + 4
        If Size And 16777216 Then array1(0) = array1(0) + 8
        If Size And 33554432 Then array1(0) = array1(0) + 16
        If Size And 67108864 Then array1(0) = array1(0) + 32
        If Size And 134217728 Then array1(0) = array1(0) + 64

        Return array1
    End Function


    ''' <summary>
    ''' Plain big-endian 24-bit size for 2.2 frames: 00 01 02 gives 256 + 2 = 258.
    ''' </summary>
    Private Function BitsToLowFrame2(ByVal Size() As Byte) As Integer

        Dim nSize As Integer = CInt(Size(2))

        If Size(1) Then
            If Size(1) And 1 Then
                nSize = nSize + 256
            End If
            If Size(1) And 2 Then
                nSize = nSize + 512
            End If
            If Size(1) And 4 Then
                nSize = nSize + 1024
            End If
            If Size(1) And 8 Then
                nSize = nSize + 2048
            End If
            If Size(1) And 16 Then
                nSize = nSize + 4096
            End If
            If Size(1) And 32 Then
                nSize = nSize + 8192
            End If
            If Size(1) And 64 Then
                nSize = nSize + 16384
            End If
            If Size(1) And 128 Then
                nSize = nSize + 32768
            End If
        End If

        If Size(0) Then

            If Size(0) And 1 Then
                nSize = nSize + 65536
            End If
            If Size(0) And 2 Then
                nSize = nSize + 131072
            End If
            If Size(0) And 4 Then
                nSize = nSize + 262144
            End If
            If Size(0) And 8 Then
                nSize = nSize + 524288
            End If
            If Size(0) And 16 Then
                nSize = nSize + 1048576
            End If
            If Size(0) And 32 Then
                nSize = nSize + 2097152
            End If
            If Size(0) And 64 Then
                nSize = nSize + 4194304
            End If
            If Size(0) And 128 Then
                nSize = nSize + 8388608
            End If
        End If

        Return nSize

    End Function
    ''' <summary>
    ''' Plain big-endian 32-bit size for 2.3 frames, ignoring the top bit of the first byte so the
    ''' result stays a positive Integer. 00 00 01 00 gives 256.
    ''' </summary>
    Private Function BitsToLowFrame(ByVal Size() As Byte) As Integer

        Dim nSize As Integer = CInt(Size(3))

        If Size(2) Then
            If Size(2) And 1 Then
                nSize = nSize + 256
            End If
            If Size(2) And 2 Then
                nSize = nSize + 512
            End If
            If Size(2) And 4 Then
                nSize = nSize + 1024
            End If
            If Size(2) And 8 Then
                nSize = nSize + 2048
            End If
            If Size(2) And 16 Then
                nSize = nSize + 4096
            End If
            If Size(2) And 32 Then
                nSize = nSize + 8192
            End If
            If Size(2) And 64 Then
                nSize = nSize + 16384
            End If
            If Size(2) And 128 Then
                nSize = nSize + 32768
            End If
        End If

        If Size(1) Then
            If Size(1) And 1 Then
                nSize = nSize + 65536
            End If
            If Size(1) And 2 Then
                nSize = nSize + 131072
            End If
            If Size(1) And 4 Then
                nSize = nSize + 262144
            End If
            If Size(1) And 8 Then
                nSize = nSize + 524288
            End If
            If Size(1) And 16 Then
                nSize = nSize + 1048576
            End If
            If Size(1) And 32 Then
                nSize = nSize + 2097152
            End If
            If Size(1) And 64 Then
                nSize = nSize + 4194304
            End If
            If Size(1) And 128 Then
                nSize = nSize + 8388608
            End If
        End If

        If Size(0) Then
            If Size(0) And 1 Then
                nSize = nSize + 16777216
            End If
            If Size(0) And 2 Then
                nSize = nSize + 33554432
            End If
            If Size(0) And 4 Then
                nSize = nSize + 67108864
            End If
            If Size(0) And 8 Then
                nSize = nSize + 134217728
            End If
            If Size(0) And 16 Then
                nSize = nSize + 268435456
            End If
            If Size(0) And 32 Then
                nSize = nSize + 536870912
            End If
            If Size(0) And 64 Then
                nSize = nSize + 1073741824
            End If
        End If


        Return nSize

    End Function

    ''' <summary>
    ''' Inverse of BitsToLowFrame for sizes up to 31 bits, highest byte first: 300 gives 00 00 01
    ''' 2C. SaveId3 writes this plain form into every frame header it builds.
    ''' </summary>
    Private Function BitsToHighFrame(ByVal Size As Integer) As Byte()
        Dim array1(3) As Byte

        If Size And 1 Then array1(3) = 1
        If Size And 2 Then array1(3) = array1(3) + 2
        If Size And 4 Then array1(3) = array1(3) + 4
        If Size And 8 Then array1(3) = array1(3) + 8
        If Size And 16 Then array1(3) = array1(3) + 16
        If Size And 32 Then array1(3) = array1(3) + 32
        If Size And 64 Then array1(3) = array1(3) + 64
        If Size And 128 Then array1(3) = array1(3) + 128

        If Size And 256 Then array1(2) = 1
        If Size And 512 Then array1(2) = array1(2) + 2
        If Size And 1024 Then array1(2) = array1(2) + 4
        If Size And 2048 Then array1(2) = array1(2) + 8
        If Size And 4096 Then array1(2) = array1(2) + 16
        If Size And 8192 Then array1(2) = array1(2) + 32
        If Size And 16384 Then array1(2) = array1(2) + 64
        If Size And 32768 Then array1(2) = array1(2) + 128

        If Size And 65536 Then array1(1) = 1
        If Size And 131072 Then array1(1) = array1(1) + 2
        If Size And 262144 Then array1(1) = array1(1) + 4
        If Size And 524288 Then array1(1) = array1(1) + 8
        If Size And 1048576 Then array1(1) = array1(1) + 16
        If Size And 2097152 Then array1(1) = array1(1) + 32
        If Size And 4194304 Then array1(1) = array1(1) + 64
        If Size And 8388608 Then array1(1) = array1(1) + 128

        If Size And 16777216 Then array1(0) = 1
        If Size And 33554432 Then array1(0) = array1(0) + 2
        If Size And 67108864 Then array1(0) = array1(0) + 4
        If Size And 134217728 Then array1(0) = array1(0) + 8
        If Size And 268435456 Then array1(0) = array1(0) + 16
        If Size And 536870912 Then array1(0) = array1(0) + 32
        If Size And 1073741824 Then array1(0) = array1(0) + 64

        Return array1
    End Function

    ''' <summary>
    ''' Accepts ids of three or four characters that start with T or W in either case, or that match
    ''' one of the listed ids exactly, including case. GetId3 stops walking frames at the first id
    ''' refused here, which is how padding after the last frame ends the walk.
    ''' </summary>
    Private Function isID3v2Tag(ByVal sTag As String) As Boolean
        If Not Len(sTag) = 3 And Not Len(sTag) = 4 Then
            Return False
        End If
        If Microsoft.VisualBasic.Left(UCase(sTag), 1) = "T" Then
            Return True
        End If
        If Microsoft.VisualBasic.Left(UCase(sTag), 1) = "W" Then
            Return True
        End If
        Select Case sTag
            Case "IPLS", "IPL"
                Return True
            Case "MCDI", "MCI"
                Return True
            Case "PCNT", "CNT"
                Return True
            Case "AENC", "CRA"
                Return True
            Case "APIC", "PIC"
                Return True
            Case "COMM", "COM"
                Return True
            Case "Keys"
                Return True
            Case "COMR"
                Return True
            Case "ENCR"
                Return True
            Case "GEOB"
                Return True
            Case "GRID"
                Return True
            Case "LINK", "LNK"
                Return True
            Case "OWNE"
                Return True
            Case "POPM", "POP"
                Return True
            Case "PRIV"
                Return True
            Case "RBUF", "BUF"
                Return True
            Case "RVRB", "REV"
                Return True
            Case "SYTC", "STC"
                Return True
            Case "TXXX", "TXX"
                Return True
            Case "UFID", "UFI"
                Return True
            Case "USER"
                Return True
            Case "USLT", "ULT"
                Return True
            Case "WXXX", "WXX"
                Return True
            Case "EQUA"
                Return True
            Case "ETCO"
                Return True
            Case "MLLT", "MLL"
                Return True
            Case "POSS"
                Return True
            Case "RVAD", "RVA"
                Return True
            Case "SYLT", "SLT"
                Return True
            Case Else
                Return False
        End Select

    End Function


    ''' <summary>
    ''' Maps an ID3v1 genre number to its name by position in the list, where 0 is "Blues". A number
    ''' past the end of the list gives "".
    ''' </summary>
    Private Function int_to_genre(ByVal iGenre As Short) As String
        Dim sgenres() = {"Blues", "Classic Rock", "Country", "Dance", "Disco", "Funk", "Grunge", "Hip-Hop", "Jazz", "Metal", "New Age", "Oldies", "Other", "Pop", "R&B", "Rap", "Reggae", "Rock", "Techno", "Industrial", "Alternative", "Ska", "Death Metal", "Pranks", "Soundtrack", "Euro-Techno", "Ambient", "Trip-Hop", "Vocal", "Jazz Funk", "Fusion", "Trance", "Classical", "Instrumental", "Acid", "House", "Game", "Sound Clip", "Gospel", "Noise", "AlternRock", "Bass", "Soul", "Punk", "Space", "Meditative", "Instrumental Pop", "Instrumental Rock", "Ethnic", "Gothic", "Darkwave", "Techno-Industrial", "Electronic", "Pop-Folk", "Eurodance", "Dream", "Southern Rock", "Comedy", "Cult", "Gangsta", "Top 40", "Christian Rap", "Pop/Funk", "Jungle", "Native American", "Cabaret", "New Wave", "Psychadelic", "Rave", "Showtunes", "Trailer", "Lo-Fi", "Tribal", "Acid Punk", "Acid Jazz", "Polka", "Retro", "Musical", "Rock & Roll", "Hard Rock", "Folk", "Folk/Rock", "National Folk", "Swing", "Fast Fusion", "Bebob", "Latin", "Revival", "Celtic", "Bluegrass", "Avantgarde", "Gothic Rock", "Progressive Rock", "Psychedelic Rock", "Symphonic Rock", "Slow Rock", "Big Band", "Chorus", "Easy Listening", "Acoustic", "Humour", "Speech", "Chanson", "Opera", "Chamber Music", "Sonata", "Symphony", "Booty Bass", "Primus", "Porn Groove", "Satire", "Slow Jam", "Club", "Tango", "Samba", "Folklore", "Ballad", "Power Ballad", "Rhythmic Soul", "Freestyle", "Duet", "Punk Rock", "Drum Solo", "Acapella", "Euro-House", "Dance Hall", "Goa", "Drum & Bass", "Club House", "Hardcore", "Terror", "Indie", "BritPop", "Negerpunk", "Polsk Punk", "Beat", "Christian Gangsta Rap", "Heavy Metal", "Black Metal", "Crossover", "Contemporary Christian", "Christian Rock", "Merengue", "Salsa", "Thrash Metal", "Anime", "JPop", "Synthpop"}
        If iGenre > UBound(sgenres) Then
            Return ""
        Else
            Return sgenres(iGenre)

        End If
    End Function
End Class
