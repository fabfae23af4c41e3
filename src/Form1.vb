''' <summary>
''' Loads a typed URL into the browser control, keeps its HTML in strSource, and lets two buttons
''' pull short fragments from that HTML into the result box. cmdGO must run first; before that,
''' strSource is empty and each split yields one empty piece.
''' </summary>
Public Class Form1
    Dim strSource As String = ""
    Private Sub cmdGO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGO.Click
        wbWeb.Navigate(txtUrl.Text)
        ' Pumps UI messages until loading completes, so DocumentText is read only after that.
        Do While wbWeb.ReadyState <> WebBrowserReadyState.Complete
            My.Application.DoEvents()
        Loop
        strSource = wbWeb.DocumentText
        rtbSource.Text = strSource
    End Sub

    Private Sub extract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles extract.Click
        Dim i As Integer
        Dim myDelimiter(0) As String
        myDelimiter(0) = "%</font></td>"
        Dim myArray() As String
        myArray = strSource.Split(myDelimiter, StringSplitOptions.None)
        For i = 0 To UBound(myArray)
            ' Keeps the last six characters before each delimiter, e.g. "x0.9123" gives "0.9123";
            ' a shorter piece, such as the one after a last delimiter that ends the page, stays whole.
            myArray(i) = Strings.Right(myArray(i), 6)
            ' Each piece goes after a newline, so results start with a blank line and pile up
            ' across clicks.
            rtbResult.Text = rtbResult.Text & vbNewLine & myArray(i)

        Next
    End Sub

    Private Sub cmdExtractTwo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExtractTwo.Click
        Dim myStr() As String
        Dim strDelimiter(1) As String
        Dim i As Integer
        strDelimiter(0) = "graph120.html"" class=""menu"">"
        strDelimiter(1) = "</a>&nbsp;&nbsp;</font></td>"
        ' Splitting on both markers leaves the text between them, such as a link caption, as its
        ' own piece.
        myStr = strSource.Split(strDelimiter, StringSplitOptions.None)
        For i = 0 To UBound(myStr)
            ' Only pieces under nine characters are appended; longer surrounding HTML is skipped.
            If Len(myStr(i)) >= 9 Then
            Else
                rtbResult.Text = rtbResult.Text & vbNewLine & myStr(i)
            End If
        Next
    End Sub
End Class
