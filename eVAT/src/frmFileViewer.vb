Imports System.Windows.Forms
Imports System.IO
Imports System.Text
Imports System.Xml
''' <summary>
''' Each write-only property loads its content into the box the moment it is set.
''' </summary>
Public Class frmFileViewer
    Private fileNamefield As String = String.Empty
    Private szovegfield As String = String.Empty
    Private XMLstringfield As String = String.Empty
    ''' <summary>
    ''' ASCII turns every non-ASCII character into "?", so set XMLencoding before XMLString, because
    ''' ShowXML encodes at set time.
    ''' </summary>
    Private _encoding As System.Text.Encoding = System.Text.Encoding.ASCII
    Public WriteOnly Property fileName() As String
        Set(ByVal value As String)
            fileNamefield = value
            OpenFile(fileNamefield)
        End Set
    End Property
    Public WriteOnly Property szoveg() As String
        Set(ByVal value As String)
            szovegfield = value
            ShowText(szovegfield)
        End Set
    End Property

    Public WriteOnly Property XMLencoding() As Text.Encoding
        Set(ByVal value As Text.Encoding)
            _encoding = value
        End Set
    End Property

    Public WriteOnly Property XMLString() As String
        Set(ByVal value As String)
            XMLstringfield = value
            ShowXML(XMLstringfield)
        End Set
    End Property
    Private Sub OpenFile(ByVal filePath As String)
        ' The extension is upper-cased, so ".xml" and ".Xml" also match. It is checked before the
        ' file's existence, so a wrong extension gives that message even for a missing file.
        If System.IO.Path.GetExtension(filePath.ToUpper) <> ".XML" And System.IO.Path.GetExtension(filePath.ToUpper) <> ".TXT" Then
            RichTextBox1.Text = "A fájl kiterjesztése TXT vagy XML lehet"
            Exit Sub
        End If
        If Not System.IO.File.Exists(filePath) Then
            RichTextBox1.Text = "Érvénytelen fájl név"
            Exit Sub
        End If

        If System.IO.Path.GetExtension(filePath.ToUpper) = ".XML" Then
            XML2Rtb(filePath, RichTextBox1)
            Exit Sub
        End If
        RichTextBox1.Text = IO.File.ReadAllText(filePath)
    End Sub

    Private Sub ShowXML(ByVal myString As String)
        Dim byteArray As Byte() = _encoding.GetBytes(myString)
        Dim ms As New MemoryStream(byteArray)
        XML2Rtb(ms, RichTextBox1)
    End Sub

    Private Sub ShowText(ByVal myString As String)
        RichTextBox1.Text = myString
    End Sub

    Private Sub XML2Rtb(ByVal filePath As String, ByVal rtb As RichTextBox)
        Dim myReader As BinaryReader
        Dim myBytes() As Byte
        Dim ms As MemoryStream

        myReader = New BinaryReader(File.OpenRead(filePath))
        myBytes = myReader.ReadBytes(CInt(myReader.BaseStream.Length))
        myReader.Close()

        ms = New MemoryStream(myBytes, 0, myBytes.Length)
        ms.Write(myBytes, 0, myBytes.Length)

        ' The stream overload rewinds to position 0 before parsing.
        XML2Rtb(ms, RichTextBox1)

    End Sub

    ''' <summary>
    ''' Builds RTF by hand from the XML node stream. Only the declaration, elements, text and end
    ''' tags are shown, so comments, CDATA and whitespace nodes are dropped. Colour table: \cf1
    ''' black, \cf2 blue, \cf3 brown. Badly formed XML throws out of the loop to the property
    ''' setter's caller.
    ''' </summary>
    Private Sub XML2Rtb(ByVal ms As MemoryStream, ByVal rtb As RichTextBox)
        'Adatszerkezet, amibe a Richtextbox tartalmát elkészítjük.
        Dim rtfdata As New StringBuilder

        'Formázási segédváltozók
        Dim newelement As Boolean = False
        ' newelement means the last output was a start tag still waiting for a line break.
        ' withContent means the current element had text, so its end tag stays on the same line
        ' with no indent.
        Dim withContent As Boolean = False
        Dim tabs As Integer = 0

        'Elő header, hogy beállítsuk a karakterkészletet.
        ' The box's font (designer) is this \f0\fs20 one: Mono threw while wrapping lines that began in another.
        rtfdata.AppendLine("{\rtf1\ansi\deff0{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}{\f1\fnil Microsoft Sans Serif;}}\viewkind4\uc1\pard\lang2052\f0\fs20")
        'Színtábla
        rtfdata.AppendLine("{\colortbl;\red0\green0\blue0;\red0\green0\blue255;\red165\green42\blue42;}")

        'Előkészítjük a Streamet és egy XmlTextReadert használunk ahhoz, hogy végig haladjunk a node-okon.
        ms.Position = 0
        Dim tr As New XmlTextReader(ms)
        ' DTDs and external references are not fetched.
        tr.XmlResolver = Nothing
        While tr.Read()
            'A node típusának megfelelően különböző formázásokat végzünk.
            Select Case tr.NodeType
                Case XmlNodeType.XmlDeclaration
                    rtfdata.Append("\cf2<?" & tr.Name & " ")
                    rtfdata.Append(RtfText(tr.Value))
                    rtfdata.AppendLine("?>\par")
                    'Elem kezdetén szükség esetén új bekezdést és tabulátorokat szúrunk be.
                Case XmlNodeType.Element
                    If newelement Then rtfdata.Append("\par")
                    newelement = True
                    withContent = False
                    ' Indentation equals depth. <a><b>x</b></a> becomes "<a>", then a tab and
                    ' "<b>x</b>" on the next line, then "</a>" with no tab.
                    If tabs > 0 Then rtfdata.Append(New String(vbTab, tabs))
                    tabs += 1
                    rtfdata.Append("\cf2<")
                    rtfdata.Append("\cf3")
                    rtfdata.Append(tr.Name)
                    Dim isEmpty As Boolean = tr.IsEmptyElement
                    'Ha van attribútuma a cimkének, akkor végigmegyünk rajta, és hozzáadjuk.
                    If tr.AttributeCount > 0 Then
                        For i As Integer = 0 To tr.AttributeCount - 1
                            ' The reader stays on the last attribute; the next Read() still moves
                            ' on to the following node.
                            tr.MoveToAttribute(i)
                            rtfdata.Append(" \cf2")
                            rtfdata.Append(" " & tr.Name)
                            rtfdata.Append("=\b")
                            rtfdata.Append(" """ & RtfText(tr.Value) & """\b0 ")
                        Next
                    End If
                    ' An empty element (<a/>) gets no end node: it is closed here.
                    If isEmpty Then
                        tabs -= 1
                        newelement = False
                        rtfdata.AppendLine("\cf2/>\par")
                    Else
                        rtfdata.Append("\cf2>")
                    End If
                    'Szöveges tartalom félkövéren.
                Case XmlNodeType.Text
                    rtfdata.Append("\cf1\b ")
                    rtfdata.Append(RtfText(tr.Value))
                    rtfdata.Append("\b0 ")
                    withContent = True
                    'Elem végén csökkentjük a tabulátorok számát, és ha nem volt szöveg, tabulátorokkal behúzzuk a záró cimkét.
                Case XmlNodeType.EndElement
                    ' Keeps the tab count from going negative.
                    If tabs > 0 Then
                        tabs -= 1
                        If Not withContent Then rtfdata.Append(New String(vbTab, tabs))
                    End If
                    newelement = False
                    withContent = False
                    rtfdata.Append("\cf2</\cf3")
                    rtfdata.Append(tr.Name)
                    rtfdata.AppendLine("\cf2>\par")
            End Select
        End While

        'lezárjuk a dokumentumot és beállítjuk a formázási adatokat a RichTextBoxnak.
        rtfdata.AppendLine("\par}")
        ' Letters beyond ASCII go in as RTF's \uN? escapes (N signed 16-bit); Mono's RichTextBox
        ' reads a raw one as "?".
        Dim rtf As New StringBuilder
        For Each c As Char In rtfdata.ToString()
            If AscW(c) > 127 Then rtf.Append("\u" & If(AscW(c) > 32767, AscW(c) - 65536, AscW(c)) & "?") Else rtf.Append(c)
        Next
        rtb.Rtf = rtf.ToString()

    End Sub

    ''' <summary>
    ''' Text for the RTF: a backslash and the braces are RTF syntax, so each is escaped.
    ''' </summary>
    Private Shared Function RtfText(ByVal text As String) As String
        Return text.Replace("\", "\\").Replace("{", "\{").Replace("}", "\}")
    End Function

    Private Function PrettyXML(ByVal XMLString As String) As String
        Dim strWriter = New System.IO.StringWriter()
        Dim xmlWriter = New XmlTextWriter(strWriter)
        xmlWriter.Formatting = Formatting.Indented
        xmlWriter.Indentation = 4
        Dim doc = New System.Xml.XmlDocument()
        doc.XmlResolver = Nothing
        doc.LoadXml(XMLString)
        doc.Save(xmlWriter)

        Return strWriter.ToString()
    End Function
End Class
