Imports System.Xml.Serialization

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ProgramTests
    ''' <summary>
    ''' Each test gets its own random temporary folder, because xUnit builds a new instance of this
    ''' class for every test.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    ' Each test starts as a new program would, in a folder of its own.
    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        ' The key file, the settings file and the working directory are shared process-wide state,
        ' so each test points them at its folder and gives AppSettings a new Settings; the
        ' assembly runs its tests one at a time for the same reason.
        Environment.CurrentDirectory = folder
        strfile = IO.Path.Combine(folder, "key.txt")
        AppSettings = New Settings
    End Sub

    Private Shared Sub StartedDaysAgo(ByVal days As Integer)
        ' Writes only a first line that dates the trial start "days" days before today, and no key
        ' line.
        IO.File.WriteAllText(strfile, Format(Today.AddDays(-days), "yyyy/MM/dd") & vbCrLf)
    End Sub

    ''' <summary>
    ''' Opens the settings file anew on each call, so every assertion sees what is on disk at that
    ''' moment.
    ''' </summary>
    Private Shared Function Saved() As Settings
        Using fs As New IO.FileStream(FileConfg, IO.FileMode.Open)
            Return CType(New XmlSerializer(GetType(Settings)).Deserialize(fs), Settings)
        End Using
    End Function

    <Fact>
    Public Sub FirstStartBeginsTheTrialAndGoesOnToSettings()
        Dim notice As String = Nothing
        Dim log = Ui.Run(AddressOf Main,
                         Sub(f)
                             notice = CType(f, Form2).Label1.Text
                             CType(f, Form2).Button1.PerformClick()
                         End Sub)
        ' Form2 appeared and took the single step; Form4 then opened with no steps left, so the
        ' helper closed it.
        Assert.Equal({"Form2", "closed Form4"}, log)
        Assert.Contains("残り30日", notice)
        Assert.Equal(Format(Today, "yyyy/MM/dd"), IO.File.ReadAllLines(strfile)(0))
        Assert.Equal(IO.Path.Combine(folder, "Settings.xml"), FileConfg)
    End Sub

    <Fact>
    Public Sub TrialOverRefusesAWrongKeyAndEndsWithoutOne()
        ' Forty days back is past the thirty days the first test's notice reports, so Form2 asks
        ' for a key.
        StartedDaysAgo(40)
        Dim shown As String = Nothing
        Dim reset As String = Nothing
        Dim log = Ui.Run(AddressOf Main,
                         Sub(f)
                             Dim frm = CType(f, Form2)
                             shown = frm.Button1.Text & " " & frm.TextBox1.Visible
                             frm.TextBox1.Text = "wrong"
                             frm.Button1.PerformClick()
                         End Sub,
                         Sub(f) reset = CType(f, Form2).TextBox1.Text)
        ' After the error box Form2 is still on top and takes the second step; with no steps left,
        ' the helper closes it and the program ends.
        Assert.Equal({"Form2", "エラー: 正しいパスワードを入力してください", "Form2", "closed Form2"}, log)
        Assert.Equal("ライセンスキー登録 True", shown)
        Assert.Equal(" ", reset)
        ' A refused key is not appended to the key file.
        Assert.Equal(1, IO.File.ReadAllLines(strfile).Length)
    End Sub

    <Fact>
    Public Sub TheKeyIsStoredAndLaterStartsGoStraightToSettings()
        StartedDaysAgo(40)
        Dim log = Ui.Run(AddressOf Main,
                         Sub(f)
                             CType(f, Form2).TextBox1.Text = strpass
                             CType(f, Form2).Button1.PerformClick()
                         End Sub)
        Assert.Equal({"Form2", "確認: 認証しました", "closed Form4"}, log)
        ' An accepted key becomes the file's second line, below the unchanged start date.
        Assert.Equal({Format(Today.AddDays(-40), "yyyy/MM/dd"), strpass}, IO.File.ReadAllLines(strfile))
        ' With no steps, a stored key leads straight to Form4.
        Assert.Equal({"closed Form4"}, Ui.Run(AddressOf Main))
    End Sub

    <Fact>
    Public Sub Form2WritesDefaultSettingsOnlyWhenTheFileIsMissing()
        ' Main is not run here, so the test sets the settings path itself.
        FileConfg = IO.Path.Combine(folder, "Settings.xml")
        Ui.Run(Sub() Application.Run(New Form2))
        Assert.Equal(3, Saved().keta)
        Assert.Equal(0, Saved().Number)
        ' Non-XML text would show whether Form2 overwrites a file that already exists.
        IO.File.WriteAllText(FileConfg, "kept")
        Ui.Run(Sub() Application.Run(New Form2))
        Assert.Equal("kept", IO.File.ReadAllText(FileConfg))
    End Sub

    <Fact>
    Public Sub SettingsWindowKeepsValidDigitsAndSavesOnClose()
        FileConfg = IO.Path.Combine(folder, "Settings.xml")
        Ui.Run(Sub() Application.Run(New Form2))
        ' "5" is accepted; "" and "9" each raise the range message, and checking RadioButton13 is
        ' the last step before the helper closes the form.
        Dim log = Ui.Run(Sub() Application.Run(New Form4),
                         Sub(f) CType(f, Form4).TextBox1.Text = "5",
                         Sub(f) CType(f, Form4).TextBox1.Text = "",
                         Sub(f) CType(f, Form4).TextBox1.Text = "9",
                         Sub(f) CType(f, Form4).RadioButton13.Checked = True)
        Assert.Equal({"Form4", "Form4", "終了: 0から8の数値を入力してください。", "Form4", "終了: 0から8の数値を入力してください。", "Form4", "closed Form4"}, log)
        Assert.Equal(5, Saved().keta)
        Assert.Equal(1, Saved().Number)
        Dim reopened As String = Nothing
        Ui.Run(Sub() Application.Run(New Form4),
               Sub(f) reopened = CType(f, Form4).TextBox1.Text & " " & CType(f, Form4).RadioButton13.Checked)
        Assert.Equal("5 True", reopened)
    End Sub
End Class
