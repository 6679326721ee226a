''' <summary>
''' Form for the phrase list that ComboBox5 of Form2 offers. It shows strItem(0) to strItem(30), one
''' a line. Its button stores the lines back and writes them to yoteiset.dat, which the start reads.
''' </summary>
Public Class Form3
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        TextBox1.Text = strItem(0)
        For i = 1 To 30
            TextBox1.Text = TextBox1.Text & vbCrLf & strItem(i)
        Next i
    End Sub
    ''' <summary>
    ''' Line k becomes strItem(k). Lines past the 31st are dropped, and missing lines give empty
    ''' items.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer, strLines() As String = TextBox1.Lines
        FileOpen(1, "yoteiset.dat", OpenMode.Output)
        For i = 0 To 30
            If i <= UBound(strLines) Then
                strItem(i) = strLines(i)
            Else
                strItem(i) = ""
            End If
            WriteLine(1, strItem(i))
        Next i
        FileClose(1)
    End Sub
End Class
