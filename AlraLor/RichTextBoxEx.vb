Imports System.Drawing.Printing

''' <summary>
''' A RichTextBox that prints its own text page by page. The text is laid out and drawn in
''' managed code with the box's font.
''' </summary>
Public Class RichTextBoxEx
    Inherits RichTextBox

    Private pageFormat As StringFormat

    ''' <summary>
    ''' Lays out the text from charFrom up to charTo inside e.MarginBounds, draws it unless
    ''' measureOnly is set, and returns the index of the first character that did not fit.
    ''' </summary>
    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        If pageFormat Is Nothing Then
            pageFormat = New StringFormat(StringFormatFlags.LineLimit)
            pageFormat.Trimming = StringTrimming.Word
        End If
        Dim pageText As String = Me.Text.Substring(charFrom, charTo - charFrom)
        Dim charsFitted, linesFilled As Integer
        e.Graphics.MeasureString(pageText, Me.Font, New SizeF(e.MarginBounds.Width, e.MarginBounds.Height), pageFormat, charsFitted, linesFilled)
        If Not measureOnly Then
            e.Graphics.DrawString(pageText.Substring(0, charsFitted), Me.Font, Brushes.Black, e.MarginBounds, pageFormat)
        End If
        Return charFrom + charsFitted
    End Function

    ''' <summary>
    ''' Frees what FormatRange kept for the pages of one print run.
    ''' </summary>
    Public Sub FormatRangeDone()
        If pageFormat IsNot Nothing Then
            pageFormat.Dispose()
            pageFormat = Nothing
        End If
    End Sub

End Class
