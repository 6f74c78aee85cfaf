''' <summary>
''' The declaration check against the shipped schema files, in the library and through xmllint.
''' </summary>
Public Class SchemaTests
    ''' <summary>
    ''' The schema is read from the xsd folder beside the library assembly.
    ''' </summary>
    Private ReadOnly xsd As String = Path.Combine(Path.GetDirectoryName(GetType(Utils).Assembly.Location), "xsd", "earData.xsd")
    Private ReadOnly good As String = Path.Combine(Path.GetTempPath(), "schema-good.xml")
    Private ReadOnly bad As String = Path.Combine(Path.GetTempPath(), "schema-bad.xml")

    Public Sub New()
        ' Both files are rewritten before each test. The bad copy differs only in a
        ' declarationType value that the schema does not allow.
        File.WriteAllText(good, TestDeclaration.Xml())
        File.WriteAllText(bad, TestDeclaration.Xml().Replace(">NONE</declarationType>", ">ISMERETLEN</declarationType>"))
    End Sub

    <Fact>
    Public Sub LibraryCheckPassesAGoodDeclarationAndLocatesAFault()
        Assert.Equal("XML OK", Utils.XsdXmlSchemaValidate(good, xsd))
        Assert.Equal("XML OK", Utils.XsdXmlStringSchemaValidate(File.ReadAllText(good), xsd))
        Dim message As String = Utils.XsdXmlSchemaValidate(bad, xsd)
        Assert.Contains("declarationType", message)
        Assert.Contains("Hiba sora: 5", message)
        Assert.Equal("Nem található az XML fájl", Utils.XsdXmlSchemaValidate(good & ".nincs", xsd))
    End Sub

    <Fact>
    Public Sub ThirdPartyCheckRunsXmllint()
        ' {0} is replaced by the XML path and {1} by the schema path. 2>&1 sends xmllint's
        ' messages, which go to stderr, into the captured output.
        Utils.Initparams(New AppSettings With {.testToolPath = "/bin/sh", .testToolCommand = "-c ""xmllint --noout --schema {1} {0} 2>&1"""})
        Assert.Contains("validates", Utils.XsdXmlValidate(good, xsd))
        Dim message As String = Utils.XsdXmlValidate(bad, xsd)
        Assert.Contains("fails to validate", message)
        Assert.Contains(":5: element declarationType", message)
        ' A missing XML file is reported before the tool is run.
        Assert.Equal("Nem található az XML fájl", Utils.XsdXmlValidate(good & ".nincs", xsd))
    End Sub
End Class
