' Edits the shared AppSettings. Load reads them from FileConfg and shows keta and Number, the
' radio buttons and text box change them in memory, and Closed writes them all back. Load opens
' with FileMode.Open, so the file must already exist.
Imports System.IO
Imports System.IO.Directory
Imports System.Xml.Serialization

Public Class Form4

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub Form4_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' FileMode.Create replaces the whole file each time the window closes.
        Dim ser As New XmlSerializer(GetType(Settings))
        Dim fs As New FileStream(FileConfg, FileMode.Create)
        ser.Serialize(fs, AppSettings)
        fs.Close()
    End Sub

    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ser As New XmlSerializer(GetType(Settings))
        Dim fs As New FileStream(FileConfg, FileMode.Open)
        AppSettings = CType(ser.Deserialize(fs), Settings)
        fs.Close()
        ' Setting the text raises TextChanged, which checks the value and stores it back into
        ' keta.
        TextBox1.Text = AppSettings.keta

        ' A Number other than 0 or 1 leaves both buttons unchecked.
        If AppSettings.Number = 0 Then
            ' Checking a button raises its CheckedChanged handler, which sets Number to the same
            ' value again.
            RadioButton12.Checked = True
        ElseIf AppSettings.Number = 1 Then
            RadioButton13.Checked = True
        End If
    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        AppSettings.Number = 0

    End Sub

    Private Sub RadioButton13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        AppSettings.Number = 1
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Text that is not a number, such as an empty box, is rejected before it is converted for
        ' these comparisons. A rejected value leaves keta at its last accepted setting.
        If Not IsNumeric(TextBox1.Text) OrElse Not (TextBox1.Text >= 0 And TextBox1.Text <= 8) Then
            MessageBox.Show("0から8の数値を入力してください。", "終了")
            Exit Sub
        End If
        AppSettings.keta = TextBox1.Text
    End Sub

End Class
