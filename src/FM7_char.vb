''' <summary>
''' Lets the user set a glyph size in dots, type 16-bit words in decimal or hex into the word buffer
''' D (or load them from a text file), and decode those words as three bit planes into a colored
''' image on the picDisp bitmap. btnSet sizes D from DotX and DotY and restarts the count Cnt, so it
''' has to run before words are entered or loaded. Entry, load and save all use Cnt as the count of
''' filled words and the next index. btnMake reads D by the same layout, and the drawn image can
''' then be saved as a BMP.
''' </summary>
Public Class FM7_char
    Dim DotX As Integer
    Dim DotY As Integer

    Dim Gr As Graphics
    Dim Bm As Bitmap
    ''' <summary>
    ''' ReDim D(Dn) gives indices 0 to Dn, so the buffer has one element more than the word count.
    ''' </summary>
    Dim D() As Short
    Dim Dn As Integer = 0
    ''' <summary>
    ''' Number of words filled so far, which is also where the next typed or loaded word goes.
    ''' </summary>
    Dim Cnt As Integer = 0

    Private Sub FM7_char_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim S As String

        With picDisp
            ' The bitmap matches the picture box size and is shared with btnMake, which writes
            ' into it pixel by pixel.
            Bm = New Bitmap(.Width, .Height)
            .Image = Bm
            Gr = Graphics.FromImage(.Image)
        End With

        S = System.Windows.Forms.Application.StartupPath
        ' Adds a separator only when one is missing, so "C:\App" and "C:\App\" both become
        ' "C:\App\data\".
        If S.EndsWith("\") = False Then S = S & "\"
        S = S & "data\"
        dlgLoad.InitialDirectory = S
        dlgSave.InitialDirectory = S
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Dim X, Y As Integer

        ' A size that is no number is reported, and the size set before stays.
        Try
            X = Convert.ToInt32(txtX.Text)
            Y = Convert.ToInt32(txtY.Text)
        Catch ex As Exception
            MsgBox(ex.Message, , "警告")
            Exit Sub
        End Try
        DotX = X
        DotY = Y

        ' Word count for three planes of DotY rows, each row of DotX dots rounded up to whole
        ' 16-dot words. For 32 by 16: 2 words a row, 32 words a plane, 96 words.
        Dn = ((DotX + 15) \ 16) * DotY * 3
        ' ReDim without Preserve drops the words entered for the previous size.
        ReDim D(Dn)
        lstData.Items.Clear()

        Gr.Clear(Color.White)
        picDisp.Refresh()
        txtData.Clear()
        txtData.Focus()

        Cnt = 0

        ' Word entry stays disabled until a size has been set.
        grpInput.Enabled = True
        txtData.Focus()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        lstData.Items.Clear()

        Gr.Clear(Color.White)
        picDisp.Refresh()
        txtData.Clear()
        txtData.Focus()

        ' The size and the buffer stay as they are; only the count restarts, so new words
        ' overwrite from index 0.
        Cnt = 0
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Dim S As String
        Dim I As Integer
        Dim FileName As String

        dlgLoad.Filter = "Data File (*.dat)|*.dat|All File (*.*)|*.*"
        If dlgLoad.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName = dlgLoad.FileName

            ' A load starts at word 0 and takes one value per Input call. A value that fails to
            ' read ends the loop, keeping the words read before it.
            Cnt = 0
            FileOpen(1, FileName, OpenMode.Input, OpenAccess.Default)
            While Not EOF(1)
                Try
                    Input(1, D(Cnt))
                    Cnt = Cnt + 1
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit While
                End Try
            End While

            FileClose(1)

            lstData.Items.Clear()

            For I = 0 To Cnt - 1
                If rad10.Checked = True Then
                    lstData.Items.Add(D(I).ToString)
                Else
                    ' For a Short, base 16 gives the two's-complement digits, so -1 shows as
                    ' "ffff" and 10 as "a". Padding then taking the last four characters gives
                    ' "000a".
                    S = Convert.ToString(D(I), 16)
                    S = "0000" & S
                    S = S.Substring(S.Length - 4)
                    lstData.Items.Add(S)
                End If
            Next I

            ' Selects the last entry so the list scrolls to it; an empty list gives -1, meaning no
            ' selection.
            lstData.SelectedIndex = lstData.Items.Count - 1
            txtData.Focus()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim I As Integer
        Dim FileName As String

        dlgSave.Filter = "Data File (*.dat)|*.dat|All File (*.*)|*.*"
        dlgSave.DefaultExt = "dat"
        If dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName = dlgSave.FileName

            ' Writes the first Cnt words as decimal, one per line, which is the form btnLoad reads
            ' back.
            FileOpen(1, FileName, OpenMode.Output, OpenAccess.Default)
            For I = 0 To Cnt - 1
                PrintLine(1, D(I))
            Next I
            FileClose(1)
        End If
    End Sub

    Private Sub txtData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtData.KeyPress
        Dim S As String
        Dim C As Char

        C = e.KeyChar

        ' Digits and backspace pass in both modes; a minus sign passes only in decimal and letters
        ' only in hex.
        If (C >= "0"c AndAlso C <= "9"c) OrElse C = CChar(vbBack) Then
            Exit Sub
        End If

        If C = "-"c Then
            If rad16.Checked = True Then
                e.Handled = True
            End If
        ElseIf (C >= "a"c AndAlso C <= "z"c) OrElse (C >= "A"c AndAlso C <= "Z"c) Then
            If rad10.Checked = True Then
                e.Handled = True
            End If
        ElseIf C = CChar(vbCr) Then
            If txtData.Text <> "" Then
                Try
                    If rad10.Checked = True Then
                        D(Cnt) = Convert.ToInt16(txtData.Text)
                        lstData.Items.Add(txtData.Text)
                    Else
                        ' Base 16 accepts up to four hex digits, so "FFFF" is stored as -1. The
                        ' list shows the word re-formatted as four lowercase digits.
                        D(Cnt) = Convert.ToInt16(txtData.Text, 16)

                        S = Convert.ToString(D(Cnt), 16)
                        S = "0000" & S
                        S = S.Substring(S.Length - 4)
                        lstData.Items.Add(S)
                    End If

                    Cnt = Cnt + 1
                    lstData.SelectedIndex = lstData.Items.Count - 1
                Catch ex As Exception
                    MsgBox(ex.Message, , "警告")
                End Try

                ' Selecting the text lets the next word replace it, whether or not the last one
                ' parsed.
                txtData.SelectionStart = 0
                txtData.SelectionLength = txtData.Text.Length
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub btnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMake.Click
        Dim I As Integer
        Dim Y, N, K, L, M, B, R, G As Integer
        Dim Word As Short
        Dim DotN As Integer
        Dim Lit As Boolean
        Dim Dot(,,) As Byte

        ' Words per row, with 16 dots per word, the last one filled out. A width of 24 gives 2 words.
        DotN = (DotX + 15) \ 16
        ReDim Dot(2, DotY - 1, DotN * 16 - 1)

        For I = 0 To 2
            For Y = 0 To DotY - 1
                For N = 0 To DotN - 1
                    ' Each plane takes DotY*DotN consecutive words, stored row by row.
                    Word = D(I * (DotY * DotN) + Y * DotN + N)

                    ' Bit 15 maps to the leftmost dot of each word, so &H8001 lights columns 0 and
                    ' 15 of that word.
                    For K = 15 To 0 Step -1
                        If (Word And 2 ^ K) = 0 Then
                            Dot(I, Y, N * 16 + (15 - K)) = 0
                        Else
                            Dot(I, Y, N * 16 + (15 - K)) = 1
                        End If
                    Next K
                Next N
            Next Y
        Next I

        ' Dots beyond the picture box's bitmap are not drawn.
        For L = 0 To Math.Min(DotY, Bm.Height) - 1
            For M = 0 To Math.Min(DotX, Bm.Width) - 1
                ' Plane 0 sets blue, plane 1 red and plane 2 green, each fully on or off, giving
                ' eight colors. A dot lit in planes 0 and 1 is magenta.
                Lit = (Dot(0, L, M) = 1)

                If Lit = True Then
                    B = &HFF
                Else
                    B = &H0
                End If

                Lit = (Dot(1, L, M) = 1)

                If Lit = True Then
                    R = &HFF
                Else
                    R = &H0
                End If

                Lit = (Dot(2, L, M) = 1)

                If Lit = True Then
                    G = &HFF
                Else
                    G = &H0
                End If

                ' SetPixel takes x then y, so M is the column and L the row.
                Bm.SetPixel(M, L, Color.FromArgb(&HFF, R, G, B))
            Next M
        Next L

        picDisp.Refresh()
    End Sub

    Private Sub btnImageSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageSave.Click
        Dim FileName As String

        dlgSave.Filter = "Data File (*.bmp)|*.bmp|All File (*.*)|*.*"
        dlgSave.DefaultExt = "bmp"

        If dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName = dlgSave.FileName

            ' Saves the whole picture-box bitmap, including any area outside the glyph.
            picDisp.Image.Save(FileName, System.Drawing.Imaging.ImageFormat.Bmp)
        End If
    End Sub
End Class
