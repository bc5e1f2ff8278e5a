Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

Namespace DalneNix

    ''' <summary>
    ''' RichTextBox of the notes and the messenger: coloured appends, pictures, find, text bullets and printing.
    ''' Everything goes through RTF and plain text, so it works where the RichEdit messages and OLE do not (Mono).
    ''' </summary>
    Public Class RichTextBoxEx
        Inherits RichTextBox

        ''' <summary>Numbering of the bullets (the RichEdit PFN_ values for the numbered kinds).</summary>
        Public Enum AdvRichTextBulletType
            Bullets = 1
            Number = 2
            LowerAlphabets = 3
            UpperAlphabets = 4
            LowerRomans = 5
            UpperRomans = 6
            Text = 7
            TextBullet = 8
            Custom = 9
        End Enum

        ''' <summary>How a number is written (the RichEdit PFNS_ values), or which mark a plain bullet uses.</summary>
        Public Enum AdvRichTextBulletStyle
            RightBrackets = 0
            DoubleBrackets = &H100
            RightPeriod = &H200
            Normal = &H300
            NoNumber = &H400
            Standard = &H800
            Filled = &H1000
            DiamondBullet = &H2000
            hyphens = &H4000
        End Enum

        ''' <summary>Colours in the 16-colour console order; AutoColor is the control's own colour.</summary>
        Public Enum RtfColors
            AutoColor = -1
            Black = 0
            DarkBlue = 1
            White = 15
        End Enum

        Private mBulletType As AdvRichTextBulletType = AdvRichTextBulletType.Bullets
        Private mBulletStyle As AdvRichTextBulletStyle = AdvRichTextBulletStyle.NoNumber
        Private mTextColor As RtfColors = RtfColors.AutoColor
        Private mHiglightColor As RtfColors = RtfColors.AutoColor
        Private WithEvents mPrintDocument As PrintDocument
        Private PrintPosition As Integer
        Private PendingRtf As String
        Private Shared ReadOnly OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
        ' A bullet made by this control: its mark or number, then a tab, at the start of a paragraph.
        Private Shared ReadOnly BulletMark As New Regex("^(?:[•●◆-]|\(?(?:\d+|[a-zA-Z]{1,2}|[ivxlcdm]+|[IVXLCDM]+)[.)]?\)?)\t")

        Public Sub New()
            ' The note sets BackColor = Transparent (its background image shows through) before useBackgroundImage.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property useBackgroundImage() As Boolean
            Get
                Return GetStyle(ControlStyles.SupportsTransparentBackColor)
            End Get
            Set(ByVal value As Boolean)
                SetStyle(ControlStyles.SupportsTransparentBackColor, value)
            End Set
        End Property

        ' The designers set the next four before the control is shown; only a live control formats its selection.
        Public Property BulletType() As AdvRichTextBulletType
            Get
                Return mBulletType
            End Get
            Set(ByVal value As AdvRichTextBulletType)
                mBulletType = value
                If IsHandleCreated Then SelectionBullet = True
            End Set
        End Property

        Public Property BulletStyle() As AdvRichTextBulletStyle
            Get
                Return mBulletStyle
            End Get
            Set(ByVal value As AdvRichTextBulletStyle)
                mBulletStyle = value
                If IsHandleCreated Then SelectionBullet = True
            End Set
        End Property

        Public Property TextColor() As RtfColors
            Get
                Return mTextColor
            End Get
            Set(ByVal value As RtfColors)
                mTextColor = value
                If IsHandleCreated Then SelectionColor = ToColor(value, ForeColor)
            End Set
        End Property

        Public Property HiglightColor() As RtfColors
            Get
                Return mHiglightColor
            End Get
            Set(ByVal value As RtfColors)
                mHiglightColor = value
                If IsHandleCreated Then SelectionBackColor = ToColor(value, BackColor)
            End Set
        End Property

        Private Shared Function ToColor(ByVal c As RtfColors, ByVal auto As Color) As Color
            If c = RtfColors.AutoColor Then Return auto
            Return Color.FromName(c.ToString())
        End Function

        ''' <summary>
        ''' True when the selection's first paragraph starts with a bullet; setting it puts the current
        ''' BulletType/BulletStyle mark (True) on every selected paragraph, or takes the marks off (False).
        ''' </summary>
        Public Shadows Property SelectionBullet() As Boolean
            Get
                Dim s As Integer = If(SelectionStart = 0, 0, Text.LastIndexOf(vbLf, SelectionStart - 1) + 1)
                Return BulletMark.IsMatch(Text.Substring(s))
            End Get
            Set(ByVal value As Boolean)
                Dim t As String = Text, selEnd As Integer = SelectionStart + SelectionLength
                Dim starts As New Collections.Generic.List(Of Integer)
                Dim p As Integer = If(SelectionStart = 0, 0, t.LastIndexOf(vbLf, SelectionStart - 1) + 1)
                Do
                    starts.Add(p)
                    p = t.IndexOf(vbLf, p) + 1
                Loop While p > 0 AndAlso p < selEnd
                Dim first As Integer = starts(0), added As Integer = 0
                For i As Integer = starts.Count - 1 To 0 Step -1
                    Dim m As Match = BulletMark.Match(t.Substring(starts(i)))
                    [Select](starts(i), m.Length)
                    Dim mark As String = If(value, BulletText(i + 1) & vbTab, "")
                    SelectedText = mark
                    added += mark.Length - m.Length
                Next
                [Select](first, selEnd - first + added)
            End Set
        End Property

        Private Function BulletText(ByVal n As Integer) As String
            Dim num As String
            Select Case mBulletType
                Case AdvRichTextBulletType.Number : num = n.ToString()
                Case AdvRichTextBulletType.LowerAlphabets : num = Chr(96 + (n - 1) Mod 26 + 1)
                Case AdvRichTextBulletType.UpperAlphabets : num = Chr(64 + (n - 1) Mod 26 + 1)
                Case AdvRichTextBulletType.LowerRomans : num = Roman(n).ToLower()
                Case AdvRichTextBulletType.UpperRomans : num = Roman(n)
                Case Else
                    Select Case mBulletStyle
                        Case AdvRichTextBulletStyle.Filled : Return "●"
                        Case AdvRichTextBulletStyle.DiamondBullet : Return "◆"
                        Case AdvRichTextBulletStyle.hyphens : Return "-"
                        Case Else : Return "•"
                    End Select
            End Select
            Select Case mBulletStyle
                Case AdvRichTextBulletStyle.RightBrackets : Return num & ")"
                Case AdvRichTextBulletStyle.DoubleBrackets : Return "(" & num & ")"
                Case AdvRichTextBulletStyle.Normal : Return num
                Case Else : Return num & "."
            End Select
        End Function

        Private Shared Function Roman(ByVal n As Integer) As String
            Dim values() As Integer = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}
            Dim marks() As String = {"M", "CM", "D", "CD", "C", "XC", "L", "XL", "X", "IX", "V", "IV", "I"}
            Roman = ""
            For i As Integer = 0 To values.Length - 1
                While n >= values(i)
                    Roman &= marks(i)
                    n -= values(i)
                End While
            Next
        End Function

        ''' <summary>Selects the next place (after the selection, then from the top) where the word stands.</summary>
        Public Sub Search(ByVal word As String)
            Dim found As Integer = Find(word, SelectionStart + SelectionLength, RichTextBoxFinds.None)
            If found < 0 Then found = Find(word, 0, RichTextBoxFinds.None)
            If found < 0 Then Exit Sub
            [Select](found, word.Length)
            ScrollToCaret()
        End Sub

        ''' <summary>Puts the picture in place of the selection, as a PNG picture in RTF.</summary>
        Public Sub InsertImage(ByVal image As Bitmap)
            Dim png As New IO.MemoryStream
            image.Save(png, Imaging.ImageFormat.Png)
            Dim rtf As New System.Text.StringBuilder("{\rtf1{\pict\pngblip")
            rtf.AppendFormat("\picw{0}\pich{1}\picwgoal{2}\pichgoal{3} ", image.Width, image.Height, image.Width * 15, image.Height * 15)
            For Each b As Byte In png.ToArray()
                rtf.Append(b.ToString("x2"))
            Next
            ' The space after the picture also makes Mono, which breaks the line after a picture, end that line properly.
            SelectedRtf = rtf.Append("} }").ToString()
        End Sub

        ' Mono lays an RTF picture out but draws the letter "I" in its place (its PictureTag.Draw is never
        ' called): draw the pictures over it after each paint.
        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            If m.Msg <> &HF OrElse Not OnMono Then Exit Sub
            Dim doc As Object = Member(Me, "document")
            Using g As Graphics = CreateGraphics()
                For n As Integer = 1 To CInt(Member(doc, "Lines"))
                    Dim line As Object = Member(doc, "GetLine", n), tag As Object = Member(line, "tags")
                    While tag IsNot Nothing
                        If tag.GetType().Name = "PictureTag" Then
                            Dim p As Point = GetPositionFromCharIndex(CInt(Member(doc, "LineTagToCharIndex", line, CInt(Member(tag, "Start")) - 1)))
                            Member(Member(tag, "picture"), "DrawImage", g, CSng(p.X), CSng(p.Y), False)
                        End If
                        tag = Member(tag, "Next")
                    End While
                Next
            End Using
        End Sub

        Private Shared Function Member(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
            Return o.GetType().InvokeMember(name, Reflection.BindingFlags.GetField Or Reflection.BindingFlags.GetProperty Or Reflection.BindingFlags.InvokeMethod Or
                Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic, Nothing, o, args)
        End Function

        ''' <summary>Adds the text at the end in the given font and colours (as RTF: Mono keeps no colour set on an empty selection).</summary>
        Public Overloads Sub AppendText(ByVal text As String, ByVal font As Font, ByVal textColor As Color, ByVal backColor As Color)
            Dim rtf As New System.Text.StringBuilder("{\rtf1{\fonttbl{\f0 " & RtfText(font.Name) & ";}}{\colortbl;")
            For Each c As Color In New Color() {textColor, backColor}
                rtf.AppendFormat("\red{0}\green{1}\blue{2};", c.R, c.G, c.B)
            Next
            rtf.AppendFormat("}}\f0\fs{0}{1}{2}\cf1\highlight2 ", CInt(font.SizeInPoints * 2), If(font.Bold, "\b", ""), If(font.Italic, "\i", ""))
            rtf.Append(RtfText(text.Replace(vbCrLf, vbLf)))
            AppendRtf(rtf.Append("}").ToString())
        End Sub

        ' Plain text as RTF (line ends as \par, the rest of Unicode as \u).
        Private Shared Function RtfText(ByVal text As String) As String
            Dim rtf As New System.Text.StringBuilder
            For Each ch As Char In text
                Select Case ch
                    Case "\"c, "{"c, "}"c : rtf.Append("\" & ch)
                    Case vbLf : rtf.Append("\par ")
                    Case Else : rtf.Append(If(AscW(ch) < 128, ch.ToString(), "\u" & (AscW(ch) - If(AscW(ch) > 32767, 65536, 0)) & "?"))
                End Select
            Next
            Return rtf.ToString()
        End Function

        ''' <summary>
        ''' The box's RTF (on Mono through MonoRtf). Mono also drops the formatting of RTF given before the control has a
        ''' handle, and reads the closing \par as one more empty line (a note would gain a line at each start): there the
        ''' RTF is given again once the handle exists, without its closing \par.
        ''' </summary>
        Public Shadows Property Rtf() As String
            Get
                If PendingRtf IsNot Nothing Then Return PendingRtf
                Return MonoRtf(MyBase.Rtf)
            End Get
            Set(ByVal value As String)
                If OnMono AndAlso value IsNot Nothing Then value = Regex.Replace(value, "\\par\s*\}\s*$", "}")
                MyBase.Rtf = value
                PendingRtf = If(OnMono And Not IsHandleCreated, value, Nothing)
            End Set
        End Property

        ''' <summary>
        ''' Mono writes each character of the text above 127 as \' and its code in hex (for 안, \'C548), which no reader
        ''' takes back: those become \u escapes, found in the order the characters stand in Text.
        ''' </summary>
        Private Function MonoRtf(ByVal value As String) As String
            If Not OnMono Then Return value
            Dim fixed As New System.Text.StringBuilder, from As Integer = 0
            For Each ch As Char In Text
                If AscW(ch) < 128 Then Continue For
                Dim at As Integer = value.IndexOf("\'" & Hex(AscW(ch)), from, StringComparison.Ordinal)
                If at < 0 Then Exit For
                fixed.Append(value, from, at - from).Append(RtfText(ch.ToString()))
                from = at + 2 + Hex(AscW(ch)).Length
            Next
            Return fixed.Append(value, from, value.Length - from).ToString()
        End Function

        ''' <summary>Adds a piece of RTF (e.g. another box's Rtf) at the end.</summary>
        Public Sub AppendRtf(ByVal rtf As String)
            ' Mono keeps a closing \par as a bare character of the last line: the paragraph ends go in as line breaks.
            Dim ends As Match = Regex.Match(rtf, "(\\par\s*)+\}\s*$")
            [Select](TextLength, 0)
            SelectedRtf = If(ends.Success, rtf.Remove(ends.Index) & "}", rtf)
            [Select](TextLength, 0)
            If ends.Success Then SelectedText = New String(CChar(vbLf), Regex.Matches(ends.Value, "\\par").Count)
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If PendingRtf Is Nothing Then Exit Sub
            MyBase.Rtf = PendingRtf
            PendingRtf = Nothing
        End Sub

        ''' <summary>The document the text prints on (the note's print, preview and page setup dialogs share it).</summary>
        Public Property PrintDocument() As PrintDocument
            Get
                Return mPrintDocument
            End Get
            Set(ByVal value As PrintDocument)
                mPrintDocument = value
            End Set
        End Property

        Private Sub mPrintDocument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles mPrintDocument.BeginPrint
            PrintPosition = 0
        End Sub

        Private Sub mPrintDocument_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles mPrintDocument.PrintPage
            Dim rest As String = Text.Substring(PrintPosition), chars As Integer, lines As Integer
            e.Graphics.MeasureString(rest, Font, e.MarginBounds.Size, StringFormat.GenericTypographic, chars, lines)
            Using brush As New SolidBrush(ForeColor)
                e.Graphics.DrawString(rest.Substring(0, chars), Font, brush, e.MarginBounds, StringFormat.GenericTypographic)
            End Using
            PrintPosition += chars
            e.HasMorePages = PrintPosition < Text.Length
        End Sub

    End Class

End Namespace
