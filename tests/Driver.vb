' Drives the form as a user would: finds its controls by name, presses its buttons and keys,
' and answers the modal windows that the form opens.
Friend Module Driver
    ' The form shown, with 設定 pressed for the default 32 by 16 dots.
    Function SetUp() As FM7_char
        Dim F As New FM7_char()
        F.Show()
        Find(Of Button)(F, "btnSet").PerformClick()
        Return F
    End Function

    Function Find(Of T As Control)(F As Form, Name As String) As T
        Return CType(F.Controls.Find(Name, True)(0), T)
    End Function

    ' Raises txtData's KeyPress for the key C; True when the form lets the key through.
    Function Press(F As Form, C As Char) As Boolean
        Dim E As New KeyPressEventArgs(C)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Find(Of TextBox)(F, "txtData"), {E})
        Return Not E.Handled
    End Function

    ' Types each word into データ and presses Enter.
    Sub Enter(F As Form, ParamArray Words() As String)
        For Each W As String In Words
            Find(Of TextBox)(F, "txtData").Text = W
            Press(F, ChrW(13))
        Next
    End Sub

    Function Pixel(F As Form, X As Integer, Y As Integer) As Integer
        Return CType(Find(Of PictureBox)(F, "picDisp").Image, Bitmap).GetPixel(X, Y).ToArgb()
    End Function

    Function TempFile(Extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & Extension)
    End Function

    ' Presses 保存, answering its dialog through A, and returns the lines written.
    Function Saved(F As Form, A As Answerer) As String()
        A.FileName = TempFile(".dat")
        Find(Of Button)(F, "btnSave").PerformClick()
        Saved = File.ReadAllLines(A.FileName)
        File.Delete(A.FileName)
    End Function

    ' Presses 読込 on a file of Lines, answering its dialog through A.
    Sub Load(F As Form, A As Answerer, ParamArray Lines() As String)
        A.FileName = TempFile(".dat")
        File.WriteAllLines(A.FileName, Lines)
        Find(Of Button)(F, "btnLoad").PerformClick()
        File.Delete(A.FileName)
    End Sub
End Module

' While it lives, gives each file dialog that opens the path FileName and presses its Open or
' Save button, and closes each message box, noting its title in Titles.
Friend Class Answerer
    Implements IDisposable

    ReadOnly Clock As New Timer With {.Interval = 50}
    Public ReadOnly Titles As New List(Of String)
    Public FileName As String

    Sub New(Optional FileName As String = "")
        Me.FileName = FileName
        AddHandler Clock.Tick,
            Sub()
                For Each W As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If W.Text = "Open" OrElse W.Text = "Save As" Then
                        For Each C As Control In W.Controls
                            If TypeOf C Is ComboBox AndAlso CType(C, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then C.Text = Me.FileName
                        Next
                        For Each C As Control In W.Controls
                            If C.Text = "Open" OrElse C.Text = "Save" Then CType(C, Button).PerformClick()
                        Next
                    ElseIf W.GetType().Name = "MessageBoxForm" Then
                        Titles.Add(W.Text)
                        W.Close()
                    End If
                Next
            End Sub
        Clock.Start()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class
