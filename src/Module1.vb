Imports Microsoft.Office.Interop
Imports System.IO.Directory
Imports System.Xml.Serialization
Imports Excel = Microsoft.Office.Interop.Excel
Imports System


''' <summary>
''' Settings is saved to FileConfg with XmlSerializer, which writes its public properties and its
''' public fields.
''' </summary>
<Serializable()> _
Public Class Settings
    ''' <summary>
    ''' Form4 checks RadioButton12 for 0 and RadioButton13 for 1.
    ''' </summary>
    Public Property Number() As Integer
        Get
            Return _number
        End Get
        Set(ByVal value As Integer)
            _number = value
        End Set
    End Property
    Public _number As Integer = 0

    Public Property Number1() As Integer
        Get
            Return _number1
        End Get
        Set(ByVal value As Integer)
            _number1 = value
        End Set
    End Property
    Public _number1 As Integer = 0

    ''' <summary>
    ''' This default of 3 matches Form4's initial TextBox1 text. Form4 accepts only 0 to 8.
    ''' </summary>
    Public _keta As Integer = 3
    Public Property keta() As Integer
        Get
            Return _keta
        End Get
        Set(ByVal value As Integer)
            _keta = value
        End Set
    End Property
End Class


Module Module1
    Public StopFlag As Boolean
    Public strfile As String = "C:\3_kozotaikaisekiver3.21.txt"
    Public strpass As String = "LICENSE_KEY_PLACEHOLDER"
    Public flagpw As Boolean
    Public FileConfg As String
    Public StrDrct As String
    Public AppSettings As New Settings
    ''' <summary>
    ''' Form2 counts the 30-day trial from this date.
    ''' </summary>
    Public dt2 As Date
    Public dt3 As Date

    ''' <summary>
    ''' Shows Form2 until strfile holds the key, then the settings window Form4.
    ''' </summary>
    Public Sub Main()
        StrDrct = GetCurrentDirectory()
        FileConfg = IO.Path.Combine(StrDrct, "Settings.xml")
        ' The first start writes today's date as strfile's first line: the day the trial begins.
        If Not IO.File.Exists(strfile) Then IO.File.WriteAllText(strfile, Format(Today, "yyyy/MM/dd") & vbCrLf)
        Dim lines() As String = IO.File.ReadAllLines(strfile)
        dt2 = CDate(lines(0))
        If Array.IndexOf(lines, strpass) < 0 Then
            Dim frm As New Form2
            Application.Run(frm)
            ' Form2 sets flag to 1 once the trial is over; then only the key lets the program go on.
            If frm.flag = 1 And Array.IndexOf(IO.File.ReadAllLines(strfile), strpass) < 0 Then Exit Sub
        End If
        Application.Run(New Form4)
    End Sub

End Module
