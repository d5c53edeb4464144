Imports WindowsApplication1.My

''' <summary>
''' Writes small MP3 files in a new folder, built from Mp3.Audio with ID3v1 or v2 tags, and opens
''' them in Form1 on its tag tab. It then checks both the tags read back through ID3 and the bytes
''' left on disk. StartOnTagTab sets the two checkboxes before CheckMP3Save runs. ReadTag reads each
''' file with a new ID3, so nothing carries over between reads. Renaming goes through Button3, which
''' fills the new-name cell, and then Button5, which applies it.
''' </summary>
Public Class TagTests
    ''' <summary>
    ''' Starts Form1 with these MP3 files on the Tag tab, tag saving on and no confirmations.
    ''' </summary>
    Private Function StartOnTagTab(ByVal ParamArray sFiles() As String) As Form1
        Dim oForm As Form1 = Ui.StartForm1(sFiles)
        MyProject.Forms.Settings.CheckBox7.Checked = False
        MyProject.Forms.Settings.CheckBox13.Checked = True
        ' Called after both checkboxes are set, so it runs with their new states.
        oForm.CheckMP3Save()
        oForm.TabControl1.SelectedIndex = 4
        Return oForm
    End Function

    Private Function ReadTag(ByVal sFile As String) As ID3
        ' GetId3 fills the object from Filename, which is set in the initializer before the call.
        Dim oID3 As New ID3 With {.Filename = sFile}
        oID3.GetId3()
        Return oID3
    End Function

    <Fact>
    Public Sub WritesTagsFromTheNameAndRenamesFromThem()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   File.WriteAllBytes(sFolder & "07 Band - Song.mp3", Mp3.Audio())
                   Dim oForm As Form1 = StartOnTagTab(sFolder & "07 Band - Song.mp3")
                   ' With CheckBox10 on, the pattern is matched against the name. "07 Band - Song"
                   ' against "%track% %artist% - %title%" gives track 07, artist Band and title
                   ' Song, and TextBox7 supplies the comment for Button5 to write.
                   oForm.CheckBox10.Checked = True
                   oForm.ComboBox3.Text = "%track% %artist% - %title%"
                   oForm.TextBox7.Text = "Note"
                   oForm.Button5.PerformClick()
                   Dim oID3 As ID3 = ReadTag(sFolder & "07 Band - Song.mp3")
                   Assert.Equal({"Song", "Band", "07", "Note"}, {oID3.GetTitle, oID3.TTAG("TPE1"), oID3.GetTrack, oID3.GetComment})
                   ' The comment frame carries the language "eng". The file's tail, cut to the
                   ' audio's length, must equal the audio unchanged.
                   Assert.Equal("eng", oID3.COMMLanguage(0))
                   Dim bFile() As Byte = File.ReadAllBytes(sFolder & "07 Band - Song.mp3")
                   Assert.Equal(Mp3.Audio(), bFile.Skip(bFile.Length - Mp3.Audio().Length))

                   ' Switches to renaming from tags. Button3 followed by Button4 must leave cell 2
                   ' at the original name; Button3 again and then Button5 must rename the file to
                   ' "Song by Band.mp3".
                   oForm.CheckBox10.Checked = False
                   oForm.CheckBox9.Checked = True
                   oForm.ComboBox2.Text = "%title% by %artist%"
                   oForm.Button3.PerformClick()
                   oForm.Button4.PerformClick()
                   Assert.Equal("07 Band - Song.mp3", oForm.DataGridView1.Rows(0).Cells(2).Value)
                   oForm.Button3.PerformClick()
                   oForm.Button5.PerformClick()
                   Assert.True(File.Exists(sFolder & "Song by Band.mp3"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TagDetailsCopyTheValuesToTheTemplate()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   ' The first argument to V2Tag is the tag version, as the v2.2 and v2.4 test
                   ' passes 2 and 4; the rest are frame id and value pairs placed before the
                   ' audio.
                   File.WriteAllBytes(sFolder & "one.mp3", Mp3.V2Tag(3, "TIT2", "Title", "TALB", "Album A", "TYER", "2001").Concat(Mp3.Audio()).ToArray())
                   Dim oForm As Form1 = StartOnTagTab(sFolder & "one.mp3")
                   oForm.ComboBox4.Text = "Rock"
                   ' Right-clicks cell 2 of row 0 through OnCellMouseClick. Item 0 of
                   ' ContextMenuStrip2, then item 10 of ContextMenuStrip1, must copy album and
                   ' year, and the file's missing genre replaces "Rock" with "".
                   Dialogs.Raise(oForm.DataGridView1, "CellMouseClick", New DataGridViewCellMouseEventArgs(2, 0, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)))
                   oForm.ContextMenuStrip2.Items(0).PerformClick()
                   oForm.ContextMenuStrip1.Items(10).PerformClick()
                   Assert.Equal({"Album A", "2001", ""}, {oForm.TextBox5.Text, oForm.TextBox6.Text, oForm.ComboBox4.Text})
                   oForm.TextBox5.Text = ""
                   ' After TextBox5 is cleared, item 4 must restore the album on its own.
                   oForm.ContextMenuStrip1.Items(4).PerformClick()
                   Assert.Equal("Album A", oForm.TextBox5.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RemovesV1AndV2TagsDownToTheAudio()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   ' one.mp3 carries a v1 tag after the audio and two.mp3 a v2 tag before it.
                   ' After Button30, both files must hold exactly the audio bytes.
                   File.WriteAllBytes(sFolder & "one.mp3", Mp3.Audio().Concat(Mp3.V1Tag("Title", "Artist")).ToArray())
                   File.WriteAllBytes(sFolder & "two.mp3", Mp3.V2Tag(3, "TIT2", "Title", "TPE2", "Artist").Concat(Mp3.Audio()).ToArray())
                   Dim oForm As Form1 = StartOnTagTab(sFolder & "one.mp3", sFolder & "two.mp3")
                   oForm.Button30.PerformClick()
                   Assert.Equal(Mp3.Audio(), File.ReadAllBytes(sFolder & "one.mp3"))
                   Assert.Equal(Mp3.Audio(), File.ReadAllBytes(sFolder & "two.mp3"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadsLongFramesInV22AndV24Tags()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   ' 300 characters make each title frame longer than 255 bytes. Reading it back
                   ' therefore needs the full multi-byte frame size: three bytes in v2.2 and a
                   ' syncsafe four-byte size in v2.4, by the ID3v2 format.
                   Dim sLong As String = New String("x"c, 300)
                   ' v2.2 uses three-letter frame ids and v2.4 four-letter ones. The band frame,
                   ' "Band", is present so GetArtist is seen to take TP1 or TPE1 rather than TP2
                   ' or TPE2.
                   File.WriteAllBytes(sFolder & "v22.mp3", Mp3.V2Tag(2, "TT2", sLong, "TP1", "Artist", "TP2", "Band").Concat(Mp3.Audio()).ToArray())
                   File.WriteAllBytes(sFolder & "v24.mp3", Mp3.V2Tag(4, "TIT2", sLong, "TPE1", "Artist", "TPE2", "Band").Concat(Mp3.Audio()).ToArray())
                   For Each sFile As String In {"v22.mp3", "v24.mp3"}
                       Dim oID3 As ID3 = ReadTag(sFolder & sFile)
                       Assert.Equal({sLong, "Artist"}, {oID3.GetTitle, oID3.GetArtist})
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub OneReaderShowsTheV1ArtistAndForgetsItForTheNextFile()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   File.WriteAllBytes(sFolder & "one.mp3", Mp3.Audio().Concat(Mp3.V1Tag("Title", "Artist")).ToArray())
                   File.WriteAllBytes(sFolder & "none.mp3", Mp3.Audio())
                   ' One ID3 object is read twice: after the v1-tagged file it reports "1.0" and
                   ' the artist; after it is pointed at an untagged file, TagVersion must be
                   ' empty. Appending "" makes Nothing compare as "".
                   Dim oID3 As ID3 = ReadTag(sFolder & "one.mp3")
                   Assert.Equal({"1.0", "Artist"}, {oID3.TagVersion, oID3.GetArtist})
                   oID3.Filename = sFolder & "none.mp3"
                   oID3.GetId3()
                   Assert.Equal("", oID3.TagVersion & "")
               End Sub)
    End Sub

    <Fact>
    Public Sub RenamingFromTagsLeavesOutReservedCharacters()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   ' The title holds "/" and ":"; renaming from "%title%" must drop both and keep
                   ' the rest, giving "ACDC Live.mp3".
                   File.WriteAllBytes(sFolder & "one.mp3", Mp3.V2Tag(3, "TIT2", "AC/DC: Live").Concat(Mp3.Audio()).ToArray())
                   Dim oForm As Form1 = StartOnTagTab(sFolder & "one.mp3")
                   oForm.CheckBox9.Checked = True
                   oForm.ComboBox2.Text = "%title%"
                   oForm.Button3.PerformClick()
                   Assert.Equal("ACDC Live.mp3", oForm.DataGridView1.Rows(0).Cells(2).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickingTheShownPictureClearsIt()
        Ui.Run(Sub()
                   Ui.NewFolder()
                   ' No files are given. PictureBox1 is made visible directly, and a left click
                   ' raised through OnClick must hide it again.
                   Dim oForm As Form1 = StartOnTagTab()
                   oForm.PictureBox1.Visible = True
                   Dialogs.Raise(oForm.PictureBox1, "Click", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Assert.False(oForm.PictureBox1.Visible)
               End Sub)
    End Sub
End Class
