' Runs the trial-period check. Load measures days since the trial start date dt2 against a 30-day
' period and either shows the days left (flag 0) or switches to key entry (flag 1). The button
' then closes the form or checks the typed key against strpass, appending it to strfile on a
' match. Module1 reads flag after the form closes, and closing writes a settings file if none
' exists.
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.IO.Directory
Imports System.Xml.Serialization
Imports Excel = Microsoft.Office.Interop.Excel

Public Class Form2

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Friend flag As Integer
    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo err1
        Const dtsiyou As Integer = 30   '試用期間を設定
        Dim dtnow As Date
        Dim dtsai As Integer
        dtnow = Now
        ' With dt2 ten days ago, 30 - 10 gives 20 days left; at 31 days it gives -1 and key entry
        ' is shown. A dt2 later than today gives more than 30, so neither branch runs and flag
        ' stays 0.
        dtsai = dtsiyou - DateDiff(DateInterval.Day, dt2, dtnow)
        If dtsai >= 0 And dtsai <= dtsiyou Then
            Label1.Text = "3次元構造体解析をご利用いただき、ありがとうございます。" & vbLf & "試用期間は残り" & dtsai & "日です。試用期間が終わりますと、ライセンスキー入力画面に変わります。" & vbLf & "なお、ライセンスキー入力前に再インストール、Fileの操作などを行いますと、利用できなくなりますのでご注意ください。"
            flag = 0
        ElseIf dtsai < 0 Then
            TextBox1.Visible = True
            Label1.Text = "3次元構造体解析をご利用いただき、ありがとうございました。" & vbLf & "試用期間が終了しました。" & vbLf & "ご購入後、発行されたライセンスキーを下欄に入力してご使用願います。"
            Button1.Text = "ライセンスキー登録"
            flag = 1
        End If
        Exit Sub
err1:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo err1
        If flag = 0 Then
            Me.Close()
        ElseIf flag = 1 Then
            If TextBox1.Text = strpass Then
                MessageBox.Show("認証しました", "確認")
                Dim fs As FileStream = File.OpenWrite(strfile)
                Dim sw As New StreamWriter(fs)
                ' OpenWrite does not truncate, so seeking to the end appends the key after the
                ' date line instead of overwriting it.
                sw.BaseStream.Seek(0, SeekOrigin.End)
                sw.WriteLine(strpass)
                sw.Flush()
                sw.Close()
                fs.Close()
                Me.Close()
            Else
                flagpw = True
                MessageBox.Show("正しいパスワードを入力してください", "エラー")
                TextBox1.Text = " "
                TextBox1.Focus()
            End If
        End If

        Exit Sub
err1:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub Form2_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Only a missing file is created, so settings already saved are kept.
        If File.Exists(FileConfg) = False Then
            Dim ser As New XmlSerializer(GetType(Settings))
            Dim fs As New FileStream(FileConfg, FileMode.Create)
            ser.Serialize(fs, AppSettings)
            fs.Close()
        End If
    End Sub

End Class
