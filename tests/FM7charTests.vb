<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test builds its own form and Answerer, and the Answerer scans all open forms, so tests run
''' in parallel could answer one another's dialogs; the assembly attribute above keeps them one at a
''' time.
''' </summary>
Public Class FM7charTests
    <Fact>
    Public Sub StartOpensTheWindow()
        Dim Shown As Boolean
        Using Clock As New Timer With {.Interval = 50}
            AddHandler Clock.Tick,
                Sub()
                    For Each W As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If TypeOf W Is FM7_char AndAlso W.Visible Then
                            Shown = True
                            W.Close()
                        End If
                    Next
                End Sub
            Clock.Start()
            ' A Windows Forms timer ticks only while a message loop runs, so the ticks come from
            ' the program's own entry point; closing the shown form there is what lets Invoke
            ' return.
            GetType(FM7_char).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        End Using
        Assert.True(Shown)
    End Sub

    <Fact>
    Public Sub SetSizesThreePlanesAndClearsTheInput()
        Using F = SetUp(), A As New Answerer()
            Enter(F, "1", "2")
            Find(Of Button)(F, "btnMake").PerformClick()
            ' A dot with no bit set in any plane is drawn black, while a blank picture is white,
            ' so (0, 0) tells a drawn picture from a cleared one.
            Assert.Equal(Color.Black.ToArgb(), Pixel(F, 0, 0))

            Find(Of Button)(F, "btnSet").PerformClick()
            Assert.True(Find(Of GroupBox)(F, "grpInput").Enabled)
            Assert.Empty(Find(Of ListBox)(F, "lstData").Items)
            Assert.Equal(Color.White.ToArgb(), Pixel(F, 0, 0))

            ' 32 by 16 dots take 3 planes of 16 rows of 2 words.
            For I = 1 To 96
                ' 3 planes × 16 rows × 2 words gives 96, and no warning for any of them shows that
                ' each one fits.
                Enter(F, CStr(I))
            Next
            Assert.Equal(96, Find(Of ListBox)(F, "lstData").Items.Count)
            Assert.Empty(A.Titles)

            ' A size that is no number warns, and the words and size set before stay.
            Find(Of TextBox)(F, "txtX").Text = "100"
            Find(Of TextBox)(F, "txtY").Text = "x"
            Find(Of Button)(F, "btnSet").PerformClick()
            Find(Of Button)(F, "btnMake").PerformClick()
            ' Exactly one box is answered across both presses.
            Assert.Equal({"警告"}, A.Titles)
            Assert.Equal(96, Find(Of ListBox)(F, "lstData").Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub EnterListsWordsInTheChosenRadix()
        Using F = SetUp(), A As New Answerer()
            Enter(F, "-2")
            Find(Of RadioButton)(F, "rad16").Checked = True
            Enter(F, "3F", "ffff")
            ' Decimal words are listed as typed, and hex words as four lowercase digits, so "3F"
            ' becomes "003f".
            Assert.Equal({"-2", "003f", "ffff"}, Find(Of ListBox)(F, "lstData").Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheWordsInDecimal()
        Using F = SetUp(), A As New Answerer()
            Enter(F, "5")
            Find(Of RadioButton)(F, "rad16").Checked = True
            ' Hex 8000 is 32768, which as a signed 16-bit word is -32768, the value written below.
            Enter(F, "8000")
            ' Print pads a number with the place of its sign before it and a space after it.
            Assert.Equal({" 5 ", "-32768 "}, Saved(F, A))
        End Using
    End Sub

    <Fact>
    Public Sub LoadListsTheWordsOfAFile()
        Using F = SetUp(), A As New Answerer()
            Find(Of RadioButton)(F, "rad16").Checked = True
            Load(F, A, "-1", "63")
            ' The file holds decimal words that are shown in hex: -1 is ffff and 63 is 003f.
            Assert.Equal({"ffff", "003f"}, Find(Of ListBox)(F, "lstData").Items.Cast(Of String)())
            Assert.Empty(A.Titles)
        End Using
    End Sub

    <Fact>
    Public Sub LoadKeepsTheWordsBeforeALineThatIsNoNumber()
        Using F = SetUp(), A As New Answerer()
            Load(F, A, "7", "x", "9")
            ' Loading stops at "x" with one warning, so "9" after it is never listed.
            Assert.Equal({"7"}, Find(Of ListBox)(F, "lstData").Items.Cast(Of String)())
            Assert.Single(A.Titles)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesListPictureAndCount()
        Using F = SetUp(), A As New Answerer()
            Enter(F, "-1", "-1")
            Find(Of Button)(F, "btnMake").PerformClick()
            Find(Of Button)(F, "btnClear").PerformClick()
            Assert.Empty(Find(Of ListBox)(F, "lstData").Items)
            Assert.Equal(Color.White.ToArgb(), Pixel(F, 0, 0))

            Enter(F, "4")
            ' Only " 4 " is written, so clearing empties the words counted for saving as well as
            ' the list.
            Assert.Equal({" 4 "}, Saved(F, A))
        End Using
    End Sub

    <Fact>
    Public Sub MakeDrawsPlanesBlueRedGreenFromTheLeftmostBit()
        ' Word index = plane × 32 + row × 2 + word, and dot x = word × 16 + (15 − bit); for
        ' example 35 = 1 × 32 + 1 × 2 + 1 and bit 0 gives x = 16 + 15 = 31.
        Dim Words(95) As String
        For I = 0 To 95
            Words(I) = "0"
        Next
        Words(0) = "-32768"     ' plane 0, row 0, word 0, bit 15: dot (0, 0)
        Words(35) = "1"         ' plane 1, row 1, word 1, bit 0: dot (31, 1)
        Words(94) = "16384"     ' plane 2, row 15, word 0, bit 14: dot (1, 15)
        Using F = SetUp(), A As New Answerer()
            Enter(F, Words)
            Find(Of Button)(F, "btnMake").PerformClick()
            ' Plane 0 draws blue, plane 1 red and plane 2 pure green, which is Color.Lime.
            Assert.Equal(Color.Blue.ToArgb(), Pixel(F, 0, 0))
            Assert.Equal(Color.Red.ToArgb(), Pixel(F, 31, 1))
            Assert.Equal(Color.Lime.ToArgb(), Pixel(F, 1, 15))
            Assert.Equal(Color.Black.ToArgb(), Pixel(F, 1, 0))
            ' The picture is wider than the 32 dots, and the dot past them stays white.
            Assert.Equal(Color.White.ToArgb(), Pixel(F, 32, 0))

            ' 24 dots take 2 words a row; rows below the picture are not drawn.
            Find(Of TextBox)(F, "txtX").Text = "24"
            Find(Of TextBox)(F, "txtY").Text = "100"
            Find(Of Button)(F, "btnSet").PerformClick()
            Enter(F, "0", "256")
            Find(Of Button)(F, "btnMake").PerformClick()
            ' Row 0's second word, 256, has bit 8 set, so x = 16 + (15 − 8) = 23.
            Assert.Equal(Color.Blue.ToArgb(), Pixel(F, 23, 0))
            Assert.Equal(Color.Black.ToArgb(), Pixel(F, 7, 1))
        End Using
    End Sub

    <Fact>
    Public Sub ImageSaveWritesThePictureAsBmp()
        Dim FileName = TempFile(".bmp")
        Dim Size As Size
        ' The path is given up front because the image dialog opens and is answered during the
        ' click.
        Using F = SetUp(), A As New Answerer(FileName)
            Enter(F, "-32768")
            Find(Of Button)(F, "btnMake").PerformClick()
            Find(Of Button)(F, "btnImageSave").PerformClick()
            ' The size is read while the form still lives, before Using disposes it.
            Size = Find(Of PictureBox)(F, "picDisp").Image.Size
        End Using
        Using Image As New Bitmap(FileName)
            ' The Bitmap is disposed before the file is deleted so that nothing still holds it
            ' open.
            Assert.Equal(Size, Image.Size)
            Assert.Equal(Color.Blue.ToArgb(), Image.GetPixel(0, 0).ToArgb())
        End Using
        File.Delete(FileName)
    End Sub

    <Fact>
    Public Sub BadWordsWarnAndCountNothing()
        Using F = SetUp(), A As New Answerer()
            Enter(F, "32768")
            Find(Of RadioButton)(F, "rad16").Checked = True
            Enter(F, "12G4", "1")
            ' 32768 is past the signed 16-bit range in decimal, and "12G4" is no hex, so each
            ' warns.
            Assert.Equal({"警告", "警告"}, A.Titles)
            Assert.Equal({" 1 "}, Saved(F, A))
        End Using
    End Sub

    <Fact>
    Public Sub KeysAreFilteredByRadix()
        Using F = SetUp()
            Assert.True(Press(F, "7"c))
            Assert.True(Press(F, "-"c))
            Assert.False(Press(F, "a"c))
            Assert.False(Press(F, "+"c))
            Find(Of RadioButton)(F, "rad16").Checked = True
            Assert.True(Press(F, "A"c))
            ' Minus is let through in decimal but held back in hex, while letters only pass in
            ' hex.
            Assert.False(Press(F, "-"c))
        End Using
    End Sub
End Class
