Imports System.Drawing
Imports DalneNix

<TestFixture>
Public Class RichTextBoxExTests
    <Test>
    Public Sub AppendedTextKeepsItsLinesAndColourAndSearchWrapsToIt()
        Using Box As New RichTextBoxEx
            ' The CrLf ends the first line, so Lines holds two entries. Each piece is appended
            ' with its own colours.
            Box.AppendText("first line" & vbCrLf, Box.Font, Color.Red, Color.White)
            Box.AppendText("second line", Box.Font, Color.Blue, Color.White)
            Assert.AreEqual({"first line", "second line"}, Box.Lines)
            ' Search selects the first match, characters 0–4, and that selection keeps the red it
            ' was appended with.
            Box.Search("first")
            Assert.AreEqual(0, Box.SelectionStart)
            Assert.AreEqual(5, Box.SelectionLength)
            Assert.AreEqual(Color.Red.ToArgb(), Box.SelectionColor.ToArgb())
        End Using
    End Sub
End Class
