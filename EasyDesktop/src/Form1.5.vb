' Fills the drive submenu each time it opens by probing every letter from A to Z and showing a
' fixed, pre-created entry for each drive that exists and reports a size. For each letter, the
' drive type decides whether to continue and selects a caption word and an icon taken from
' PictureBoxes. The size read then decides whether the entry is shown, and the volume label, when
' it can be read, is appended to the caption. All letters share one set of locals, and resume-next
' error handling keeps one failing drive from stopping the scan.
Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles the drive menu opening. It fills one fixed entry per letter, ButtonItem71 for A
    ''' through ButtonItem96 for Z (71 + letter index, so Z is 71 + 25 = 96). Every letter is probed
    ''' on each open, so entries track drives that appeared or vanished since the last open.
    ''' </summary>
    Private Sub ButtonItem14_PopupOpen(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.PopupOpenEventArgs) Handles ButtonItem14.PopupOpen
        ' Any exception from a DriveInfo call is swallowed here, and the handler goes on to the
        ' next statement instead of leaving. One unreachable or not-ready drive therefore cannot
        ' stop the other letters from being processed, or the cursor from being restored at the
        ' end.
        On Error Resume Next
        ' Set on the form, so the pointer changes over the whole window during the scan. The reset
        ' at the end of the handler is what returns it to the default.
        Me.Cursor = Cursors.WaitCursor
        ' Drive queries run on the UI thread and network or optical drives can be slow to answer.
        ' Pumping messages here lets the wait cursor appear before that work starts.
        Application.DoEvents()
        ' This entry and the next are made visible on every open, whatever drives are found.
        ' Nothing in this handler ever hides them again.
        ButtonItem126.Visible = True
        ButtonItem125.Visible = True
        ' These locals are shared by all 26 letter blocks below. Each block must reset them before
        ' use, or one drive's text, icon or label would leak into the next entry.
        Dim sLabel As String
        ' Receives DriveType through an implicit enum-to-Integer conversion, so each test below
        ' compares plain numbers rather than enum members. The value is never negative, so the
        ' first test only separates 0 and 1 from the rest.
        Dim iNb As Integer
        ' Holds the drive-type text shown in the entry, not the file system.
        Dim sFileSystem As String = ""
        ' Holds the icon picked for the current letter. The PictureBoxes are only read here as a
        ' source of images, and this handler does not change what they display.
        Dim oImg As Image
        ' Replaced by a new instance for each letter. Constructing it from a single letter only
        ' names the drive root. The device is consulted when properties such as DriveType,
        ' TotalSize, IsReady or VolumeLabel are read.
        Dim oDrv As System.IO.DriveInfo
        'Lecteur A
        oDrv = New System.IO.DriveInfo("a")
        ' DriveType is stored as its numeric enum value: 0 Unknown, 1 NoRootDirectory, 2
        ' Removable, 3 Fixed, 4 Network, 5 CDRom, 6 Ram. The comparisons below depend on this
        ' numbering.
        iNb = oDrv.DriveType

        ' Values 0 and 1 mean no usable drive at this letter, so the entry is hidden and nothing
        ' else is read.
        If iNb < 2 Then
            ' Hiding changes only visibility, so the entry keeps whatever text and image an
            ' earlier open gave it. These are overwritten the next time the letter is found with a
            ' size.
            ButtonItem71.Visible = False
        Else
            ' Reset first so that any type not matched below shows as "Unknown" rather than the
            ' previous drive's text.
            sFileSystem = "Unknown"
            ' These are separate If statements, not an ElseIf chain. Because iNb holds a single
            ' value, at most one of them matches and their order has no effect. Example: iNb = 5
            ' passes over the first three tests, sets "CD-ROM" and leaves it unchanged at the RAM
            ' Disk test.
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            ' PictureBox3's image is the fallback and also the Fixed icon. For A and B a removable
            ' drive takes PictureBox7's image, while from C onward it takes PictureBox6's.
            oImg = PictureBox3.Image
            ' Example: a removable drive at A gives iNb = 2, so oImg moves from the PictureBox3
            ' fallback to PictureBox7's image. A RAM disk (6) would take PictureBox4's image
            ' instead.
            If iNb = 2 Then oImg = PictureBox7.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            ' TotalSize throws for a drive that is not ready, for example an optical drive with no
            ' disc. The error is absorbed by On Error Resume Next above. A drive reporting a size
            ' of 0 is hidden like an absent one.
            If oDrv.TotalSize < 1 Then
                ' When the If condition itself raises an error, resume-next handling continues
                ' with the first statement of the Then branch. That is how a failed size read ends
                ' up at this hiding statement.
                ButtonItem71.Visible = False
            Else
                ' Cleared each time so a drive without a label does not show the label of the
                ' previous letter.
                sLabel = ""
                ' VolumeLabel is only read when the drive reports ready, because reading it on a
                ' not-ready drive raises an error.
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                ' The separator is only added for a non-empty label, so an unlabelled drive ends
                ' at its type. Drive A uses a single space on each side of the bullet.
                If sLabel <> "" Then sLabel = " • " & sLabel

                ' Example: a fixed drive labelled "Data" gives "Drive A  •  Hard Disk • Data".
                ButtonItem71.Text = "Drive A  •  " & sFileSystem & sLabel
                ButtonItem71.Image = oImg
                ' Set explicitly because the same entry may have been hidden on an earlier open
                ' when no drive was present.
                ButtonItem71.Visible = True
            End If
        End If
        'Lecteur B
        oDrv = New System.IO.DriveInfo("b")
        ' Same steps as drive A, applied to ButtonItem72.
        iNb = oDrv.DriveType

        ' A letter with no drive assigned reports NoRootDirectory (1), so this test hides B
        ' without any further drive calls. The slower size and label reads are never made for an
        ' absent letter.
        If iNb < 2 Then
            ButtonItem72.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox7.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            ' On failure this falls back to the same hiding path as a size of 0, keeping absent or
            ' empty drives out of the menu.
            If oDrv.TotalSize < 1 Then
                ButtonItem72.Visible = False
            Else
                sLabel = ""
                ' If the label read itself raises an error, resume-next handling moves on to the
                ' next line. sLabel then keeps the empty string set just above, and no separator
                ' is added.
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                ' From B onward the label is set off by two spaces on each side of the bullet,
                ' matching the gap after the drive letter.
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ' Example: a removable drive labelled "Backup" gives "Drive B  •  Removable  •
                ' Backup".
                ButtonItem72.Text = "Drive B  •  " & sFileSystem & sLabel
                ButtonItem72.Image = oImg
                ' Visibility is the only structural change this handler makes to the menu. Entries
                ' are never added or removed, so their order stays whatever the menu already
                ' defines.
                ButtonItem72.Visible = True
            End If
        End If
        'Lecteur C

        oDrv = New System.IO.DriveInfo("c")
        ' Same steps as drive A, applied to ButtonItem73.
        iNb = oDrv.DriveType

        ' C is letter index 2, so its entry is ButtonItem73 (71 + 2).
        If iNb < 2 Then
            ButtonItem73.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            ' For a fixed drive this fallback is also the final icon, because iNb = 3 selects
            ' PictureBox3's image again on the next lines.
            oImg = PictureBox3.Image
            ' From this letter on, removable drives use PictureBox6's image instead of
            ' PictureBox7's.
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            ' Example: an empty card-reader slot at C reports Removable (2) and passes the type
            ' test. It fails here because its size cannot be read without media, so it stays out
            ' of the menu.
            If oDrv.TotalSize < 1 Then
                ButtonItem73.Visible = False
            Else
                sLabel = ""
                ' Example: with a label of "System", sLabel becomes "  •  System" after the next
                ' line, and the entry reads "Drive C  •  Hard Disk  •  System".
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                ' Each block rebuilds the label from scratch, so the prefix is never applied
                ' twice.
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ' Example: a fixed drive with no label gives "Drive C  •  Hard Disk".
                ButtonItem73.Text = "Drive C  •  " & sFileSystem & sLabel
                ButtonItem73.Image = oImg
                ButtonItem73.Visible = True
            End If
        End If
        'Lecteur D
        oDrv = New System.IO.DriveInfo("d")
        ' Same steps as drive A, applied to ButtonItem74. Letters E through Z repeat this block
        ' unchanged apart from the letter and the entry, ButtonItem75 through ButtonItem96.
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem74.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            ' Mapped drives and network shares fall here. Their TotalSize and IsReady calls can
            ' wait on the network, which is why the wait cursor is shown during the scan.
            If iNb = 4 Then sFileSystem = "Network/Remote"
            ' An optical drive with no disc reports its type but fails the size read below, so it
            ' stays hidden until a disc is inserted.
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            ' Example: a USB stick at D gives iNb = 2, so the caption word is "Removable" and the
            ' icon is PictureBox6's image.
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem74.Visible = False
            Else
                sLabel = ""
                ' Because this read sits inside the Else branch, it happens only for drives that
                ' returned a size. Drives hidden by the type or size test never reach it.
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ' Example: a mapped share labelled "Team" gives "Drive D  •  Network/Remote  •
                ' Team" with PictureBox5's image.
                ButtonItem74.Text = "Drive D  •  " & sFileSystem & sLabel
                ButtonItem74.Image = oImg
                ButtonItem74.Visible = True
            End If
        End If
        'Lecteur E
        oDrv = New System.IO.DriveInfo("e")
        ' E is letter index 4, so its entry is ButtonItem75 (71 + 4).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem75.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            ' A result of 1 byte or more is enough to show ButtonItem75. Free space is not read,
            ' so a full drive is listed the same way as an empty one.
            If oDrv.TotalSize < 1 Then
                ButtonItem75.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ' Example: a CD-ROM drive at E holding a disc labelled "Photos" gives "Drive E  •
                ' CD-ROM  •  Photos" with PictureBox2's image.
                ButtonItem75.Text = "Drive E  •  " & sFileSystem & sLabel
                ButtonItem75.Image = oImg
                ButtonItem75.Visible = True
            End If
        End If
        'Lecteur F
        oDrv = New System.IO.DriveInfo("f")
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ' F is letter index 5, so 71 + 5 = 76 is the entry hidden here.
            ButtonItem76.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem76.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                ' Two drives with the same volume label produce two entries whose captions differ
                ' only in the letter. Nothing here compares or merges them.
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem76.Text = "Drive F  •  " & sFileSystem & sLabel
                ButtonItem76.Image = oImg
                ButtonItem76.Visible = True
            End If
        End If

        'Lecteur G
        oDrv = New System.IO.DriveInfo("g")
        ' G is letter index 6, so its entry is ButtonItem77 (71 + 6).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem77.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem77.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ' Example: a RAM disk at G with no label gives "Drive G  •  RAM Disk" and
                ' PictureBox4's image.
                ButtonItem77.Text = "Drive G  •  " & sFileSystem & sLabel
                ButtonItem77.Image = oImg
                ButtonItem77.Visible = True
            End If
        End If

        'Lecteur H
        oDrv = New System.IO.DriveInfo("h")
        ' H is letter index 7, so its entry is ButtonItem78 (71 + 7).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem78.Visible = False
        Else
            ' The "Unknown" text remains only when iNb is 7 or more, because every value from 2
            ' through 6 is matched on the following lines.
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem78.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem78.Text = "Drive H  •  " & sFileSystem & sLabel
                ButtonItem78.Image = oImg
                ButtonItem78.Visible = True
            End If
        End If

        'Lecteur I
        oDrv = New System.IO.DriveInfo("i")
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem79.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            ' Each open of the menu makes up to four property reads per letter: DriveType,
            ' TotalSize, IsReady and VolumeLabel. Only drives that pass both the type test and
            ' this size test cost all four.
            If oDrv.TotalSize < 1 Then
                ButtonItem79.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem79.Text = "Drive I  •  " & sFileSystem & sLabel
                ButtonItem79.Image = oImg
                ButtonItem79.Visible = True
            End If
        End If


        'Lecteur J
        oDrv = New System.IO.DriveInfo("j")
        ' J is letter index 9, so its entry is ButtonItem80 (71 + 9).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem80.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            ' Suppose a mapped drive reports Network (4) but its size read fails, as can happen
            ' when the share cannot be reached. It gets past the type test and is then hidden
            ' here.
            If oDrv.TotalSize < 1 Then
                ButtonItem80.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem80.Text = "Drive J  •  " & sFileSystem & sLabel
                ButtonItem80.Image = oImg
                ButtonItem80.Visible = True
            End If
        End If


        'Lecteur K
        oDrv = New System.IO.DriveInfo("k")
        ' K is letter index 10, so its entry is ButtonItem81 (71 + 10).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem81.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem81.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ' Example: a removable drive at K with no label gives "Drive K  •  Removable". The
                ' caption never ends with a dangling bullet, because the separator is attached to
                ' the label rather than to the type word.
                ButtonItem81.Text = "Drive K  •  " & sFileSystem & sLabel
                ButtonItem81.Image = oImg
                ButtonItem81.Visible = True
            End If
        End If


        'Lecteur L
        oDrv = New System.IO.DriveInfo("l")
        ' L is letter index 11, so its entry is ButtonItem82 (71 + 11).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem82.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem82.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem82.Text = "Drive L  •  " & sFileSystem & sLabel
                ButtonItem82.Image = oImg
                ButtonItem82.Visible = True
            End If
        End If


        'Lecteur M
        oDrv = New System.IO.DriveInfo("m")
        ' M is letter index 12, so its entry is ButtonItem83 (71 + 12).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem83.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem83.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ' Example: a fixed disk labelled "Archive" at M gives "Drive M  •  Hard Disk  •
                ' Archive" with PictureBox3's image, which is both the fallback and the Fixed
                ' icon.
                ButtonItem83.Text = "Drive M  •  " & sFileSystem & sLabel
                ButtonItem83.Image = oImg
                ButtonItem83.Visible = True
            End If
        End If


        'Lecteur N
        oDrv = New System.IO.DriveInfo("n")
        ' N is letter index 13, so its entry is ButtonItem84. Letters with nothing assigned are
        ' still scanned on every open, each costing one DriveType read before its entry is hidden.
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem84.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem84.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem84.Text = "Drive N  •  " & sFileSystem & sLabel
                ButtonItem84.Image = oImg
                ButtonItem84.Visible = True
            End If
        End If


        'Lecteur O
        oDrv = New System.IO.DriveInfo("o")
        ' O is letter index 14, giving ButtonItem85. Nothing from the previous letter carries into
        ' this block except the shared locals, and each of those is reassigned before it is
        ' displayed.
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem85.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem85.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem85.Text = "Drive O  •  " & sFileSystem & sLabel
                ButtonItem85.Image = oImg
                ButtonItem85.Visible = True
            End If
        End If


        'Lecteur P
        oDrv = New System.IO.DriveInfo("p")
        ' P is letter index 15, so its entry is ButtonItem86 (71 + 15).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem86.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem86.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem86.Text = "Drive P  •  " & sFileSystem & sLabel
                ButtonItem86.Image = oImg
                ButtonItem86.Visible = True
            End If
        End If


        'Lecteur Q
        oDrv = New System.IO.DriveInfo("q")
        ' Q is letter index 16, giving ButtonItem87. A type value of 0 (Unknown) hides the entry
        ' the same way as an absent letter, whatever is mounted there.
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem87.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem87.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem87.Text = "Drive Q  •  " & sFileSystem & sLabel
                ButtonItem87.Image = oImg
                ButtonItem87.Visible = True
            End If
        End If


        'Lecteur R
        oDrv = New System.IO.DriveInfo("r")
        ' R is letter index 17, giving ButtonItem88. If R is hidden at the type test, sFileSystem
        ' and oImg keep the previous letter's values. This has no effect because both are
        ' reassigned before they are next shown.
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem88.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem88.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem88.Text = "Drive R  •  " & sFileSystem & sLabel
                ButtonItem88.Image = oImg
                ButtonItem88.Visible = True
            End If
        End If


        'Lecteur S
        oDrv = New System.IO.DriveInfo("s")
        ' S is letter index 18, so its entry is ButtonItem89 (71 + 18).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem89.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem89.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem89.Text = "Drive S  •  " & sFileSystem & sLabel
                ButtonItem89.Image = oImg
                ButtonItem89.Visible = True
            End If
        End If


        'Lecteur T
        oDrv = New System.IO.DriveInfo("t")
        ' T is letter index 19, so its entry is ButtonItem90 (71 + 19).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem90.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem90.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem90.Text = "Drive T  •  " & sFileSystem & sLabel
                ButtonItem90.Image = oImg
                ButtonItem90.Visible = True
            End If
        End If


        'Lecteur U
        oDrv = New System.IO.DriveInfo("u")
        ' U is letter index 20, giving ButtonItem91. Its caption prefix "Drive U  •  " is 12
        ' characters: five for the word, a space, the letter, two spaces, the bullet and two more
        ' spaces.
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem91.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem91.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem91.Text = "Drive U  •  " & sFileSystem & sLabel
                ButtonItem91.Image = oImg
                ButtonItem91.Visible = True
            End If
        End If


        'Lecteur V
        oDrv = New System.IO.DriveInfo("v")
        ' V is letter index 21, giving ButtonItem92. Example length: a removable drive labelled
        ' "Key" gives 12 + 9 for "Removable" + 5 for "  •  " + 3 = 29 characters.
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem92.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem92.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem92.Text = "Drive V  •  " & sFileSystem & sLabel
                ButtonItem92.Image = oImg
                ButtonItem92.Visible = True
            End If
        End If


        'Lecteur W
        oDrv = New System.IO.DriveInfo("w")
        ' W is letter index 22, so its entry is ButtonItem93 (71 + 22).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem93.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem93.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem93.Text = "Drive W  •  " & sFileSystem & sLabel
                ButtonItem93.Image = oImg
                ButtonItem93.Visible = True
            End If
        End If


        'Lecteur X
        oDrv = New System.IO.DriveInfo("x")
        ' X is letter index 23, so its entry is ButtonItem94 (71 + 23).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem94.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem94.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem94.Text = "Drive X  •  " & sFileSystem & sLabel
                ButtonItem94.Image = oImg
                ButtonItem94.Visible = True
            End If
        End If


        'Lecteur Y
        oDrv = New System.IO.DriveInfo("y")
        ' Y is letter index 24, so its entry is ButtonItem95 (71 + 24).
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem95.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem95.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ButtonItem95.Text = "Drive Y  •  " & sFileSystem & sLabel
                ButtonItem95.Image = oImg
                ButtonItem95.Visible = True
            End If
        End If


        'Lecteur Z
        oDrv = New System.IO.DriveInfo("z")
        ' Z is the last letter scanned. Volumes mounted only as folders, with no drive letter,
        ' have no block here and so never appear in this menu.
        iNb = oDrv.DriveType

        If iNb < 2 Then
            ButtonItem96.Visible = False
        Else
            sFileSystem = "Unknown"
            If iNb = 2 Then sFileSystem = "Removable"
            If iNb = 3 Then sFileSystem = "Hard Disk"
            If iNb = 4 Then sFileSystem = "Network/Remote"
            If iNb = 5 Then sFileSystem = "CD-ROM"
            If iNb = 6 Then sFileSystem = "RAM Disk"

            oImg = PictureBox3.Image
            If iNb = 2 Then oImg = PictureBox6.Image
            If iNb = 3 Then oImg = PictureBox3.Image
            If iNb = 4 Then oImg = PictureBox5.Image
            If iNb = 5 Then oImg = PictureBox2.Image
            If iNb = 6 Then oImg = PictureBox4.Image

            If oDrv.TotalSize < 1 Then
                ButtonItem96.Visible = False
            Else
                sLabel = ""
                If oDrv.IsReady = True Then sLabel = oDrv.VolumeLabel
                If sLabel <> "" Then sLabel = "  •  " & sLabel

                ' Example: a network share labelled "Backup" at Z gives "Drive Z  •
                ' Network/Remote  •  Backup" with PictureBox5's image.
                ButtonItem96.Text = "Drive Z  •  " & sFileSystem & sLabel
                ButtonItem96.Image = oImg
                ' After this point each of the 26 entries has been through its block on this open,
                ' either shown with fresh text and icon or hidden.
                ButtonItem96.Visible = True
            End If
        End If


        ' Because of On Error Resume Next, this is reached even when some drive query failed, so
        ' the cursor is not left as the wait cursor.
        Me.Cursor = Cursors.Default

    End Sub

End Class
