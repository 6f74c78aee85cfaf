Imports System.ComponentModel
Imports System.Reflection
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Windows.Forms.Design
Imports System.IO

''' <summary>
''' Holds the program's settings: software identity, technical-user and test-mode credentials, mail
''' and SMTP details, the external XML validator, proxy options and a send timeout. It stores them
''' as XML with XmlSerializer, either in a file or in an XML column through caller-supplied SQL. The
''' Load overloads return a new instance rather than filling in Me, so callers must keep the
''' returned object. Failures in every Load and Save overload, and nowhere else in the class, go to
''' ErrorHandling, whose result decides between rethrowing and falling back to defaults. The
''' attributes and nested converters and editors shape how each property is shown and edited in a
''' property-browsing UI. Each password-style property is XmlIgnore'd and persisted only through its
''' base64 byte twin.
''' </summary>
<Serializable()> Public Class AppSettings
#Region "SAVE/LOAD"
    Public Function Load() As AppSettings
        Try
            ' Delegates to the file overload with the default name, which is resolved beside the
            ' assembly. Assigning to the function name sets the return value; Me is left
            ' untouched.
            Load = Load("OnlineSzamla.config")
        Catch ex As Exception
            ' A True result from ErrorHandling rethrows; False swallows the failure and hands back
            ' a default-filled instance.
            If ErrorHandling(Me, ex) Then
                Throw ex
            Else : Load = New AppSettings
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns defaults when the file does not exist, so a first run without a config file still
    ''' gets a usable object.
    ''' </summary>
    Public Function Load(ByVal SettingsFile As String) As AppSettings
        Dim oSerializer As New Xml.Serialization.XmlSerializer(GetType(AppSettings))
        Dim oReader As TextReader
        Try
            Dim TempFile As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & "\" & SettingsFile
            ' A name starting with "\\" or "/" or containing ":" is taken as a full path, e.g.
            ' "D:\cfg\a.config" is used as is. "OnlineSzamla.config" becomes "<assembly
            ' folder>\OnlineSzamla.config".
            If SettingsFile.StartsWith("\\") Or SettingsFile.StartsWith("/") Or SettingsFile.Contains(":") Then TempFile = SettingsFile
            If IO.File.Exists(TempFile) Then
                ' ReadAllText opens and closes the file itself, so the file is already released
                ' before the XML is parsed from memory.
                oReader = New StringReader(IO.File.ReadAllText(TempFile))
                Load = DirectCast(oSerializer.Deserialize(oReader), AppSettings)
            Else : Load = New AppSettings
            End If
        Catch ex As Exception
            If ErrorHandling(Me, ex) Then
                Throw ex
            Else : Load = New AppSettings
            End If
        End Try
    End Function
    ''' <summary>
    ''' commandString must return a column named navonlineparam. The same XML that
    ''' Save(connectionString, commandString) writes is read back here.
    ''' </summary>
    Public Function Load(ByVal connectionString As String, ByVal commandString As String) As AppSettings
        Dim oSerializer As New Xml.Serialization.XmlSerializer(GetType(AppSettings))
        Dim oReader As TextReader
        Dim strConfig As String = Nothing

        Try
            Using con As New SqlClient.SqlConnection(connectionString)
                Using cmd As New SqlClient.SqlCommand(commandString, con)
                    con.Open()
                    Using Reader As SqlClient.SqlDataReader = cmd.ExecuteReader
                        ' Every row is read and each overwrites strConfig, so with several rows
                        ' the last one wins. With no rows strConfig stays Nothing.
                        While Reader.Read()
                            strConfig = Reader("navonlineparam").ToString()
                        End While
                    End Using
                End Using
            End Using

            ' A DBNull column value reaches this line as an empty string through ToString, so it
            ' takes the same default branch as a missing row.
            If strConfig Is DBNull.Value OrElse String.IsNullOrEmpty(strConfig) Then
                Load = New AppSettings
            Else
                oReader = New StringReader(strConfig)
                Load = DirectCast(oSerializer.Deserialize(oReader), AppSettings)
            End If
        Catch ex As Exception
            If ErrorHandling(Me, ex) Then
                Throw ex
            Else : Load = New AppSettings
            End If
        End Try
    End Function

    ''' <summary>
    ''' Pairs with the parameterless Load. Both use the same default file name, so a Save followed
    ''' by a Load round-trips through one file.
    ''' </summary>
    Public Sub Save()
        Try
            Save("OnlineSzamla.config")
        Catch ex As Exception
            If ErrorHandling(Me, ex) Then
                Throw ex
            End If
        End Try
    End Sub
    Public Sub Save(ByVal SettingsFile As String)
        Try
            Dim oSerializer As New Xml.Serialization.XmlSerializer(GetType(AppSettings))

            ' The object is serialized into memory first, so a serialization failure is raised
            ' before any file is opened or truncated.
            Dim oWriter As New StringWriterWithEncoding(System.Text.Encoding.UTF8)
            oSerializer.Serialize(oWriter, Me)
            Dim TempFile As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & "\" & SettingsFile
            ' Uses the same absolute-path rule as Load(SettingsFile), so Save(x) and Load(x)
            ' always address the same file.
            If SettingsFile.StartsWith("\\") Or SettingsFile.StartsWith("/") Or SettingsFile.Contains(":") Then TempFile = SettingsFile
            ' The single-argument StreamWriter constructor overwrites any existing file and writes
            ' UTF-8.
            Dim writer As New StreamWriter(TempFile)
            writer.Write(oWriter)
            writer.Close()
        Catch ex As Exception
            If ErrorHandling(Me, ex) Then
                Throw ex
            End If
        End Try
    End Sub
    ''' <summary>
    ''' The command text is caller-supplied and is executed once with a single XML parameter. Any
    ''' insert or update logic lives in commandString.
    ''' </summary>
    Public Sub Save(ByVal connectionString As String, ByVal commandString As String)
        Try
            Dim oSerializer As New Xml.Serialization.XmlSerializer(GetType(AppSettings))
            ' A plain StringWriter reports UTF-16, so the XML declaration that XmlSerializer
            ' writes matches the .NET string bound to the Xml-typed parameter.
            Dim oWriter As New IO.StringWriter
            oSerializer.Serialize(oWriter, Me)

            Using connection As New SqlConnection(connectionString)
                connection.Open()
                Using command As New SqlCommand()
                    command.Connection = connection
                    command.CommandType = CommandType.Text
                    command.CommandText = commandString
                    ' commandString must reference @navonlineparam. Without that placeholder the
                    ' serialized settings are never used by the statement.
                    command.Parameters.Add("@navonlineparam", SqlDbType.Xml).Value = oWriter.ToString()
                    command.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            If ErrorHandling(Me, ex) Then
                Throw ex
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Serializes Me as XML through a DES encrypting stream into a file, then reopens that file,
    ''' decrypts it and deserializes it back into a local AppSettings.
    ''' </summary>
    Sub crytapp()
        Dim desKey As Byte() = System.Text.Encoding.ASCII.GetBytes("<DESKEY>")
        ' Eight bytes, matching DES's 64-bit block size, which is the IV length the encryptor and
        ' decryptor expect.
        Dim desIV As Byte() = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8}
        Dim filePath As String = "C:\path\to.file"

        ' One provider instance supplies both the encryptor and the decryptor, with the same key
        ' and IV on each side.
        Dim des As New DESCryptoServiceProvider()

        ' Leaving the inner Using disposes the CryptoStream, which writes the final padded block
        ' before the file is reopened for reading below.
        Using fsEncrypted As New FileStream(filePath, FileMode.Create, FileAccess.Write)
            Using csEncrypt As New CryptoStream(fsEncrypted, des.CreateEncryptor(desKey, desIV), CryptoStreamMode.Write)
                Dim xmlFormatter As New Xml.Serialization.XmlSerializer(GetType(AppSettings))
                xmlFormatter.Serialize(csEncrypt, Me)
            End Using
        End Using

        ' FileMode.Open requires the file just created above. The read only succeeds if the same
        ' key and IV are given to the decryptor.
        Using fsEncrypted As New FileStream(filePath, FileMode.Open, FileAccess.Read)
            Using csDecrypt As New CryptoStream(fsEncrypted, des.CreateDecryptor(desKey, desIV), CryptoStreamMode.Read)

                ' Deserialize decrypted stream
                Dim xmlDeserializer As New Xml.Serialization.XmlSerializer(GetType(AppSettings))
                Dim obj As AppSettings = DirectCast(xmlDeserializer.Deserialize(csDecrypt), AppSettings)
            End Using
        End Using

    End Sub
#End Region
#Region "converter"
    ''' <summary>
    ''' Shows a Boolean property as "Igen"/"Nem" in the property UI and turns typed text back into
    ''' True/False.
    ''' </summary>
    Public Class IgenNemTypeConverter : Inherits TypeConverter

        Public Sub New()
        End Sub
        ''' <summary>
        ''' Only strings are accepted directly. Any other source type falls back to the base
        ''' TypeConverter rules.
        ''' </summary>
        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            If sourceType Is GetType(String) Then
                Return True
            Else
                Return MyBase.CanConvertFrom(context, sourceType)
            End If
        End Function
        Public Overrides Function CanConvertTo(ByVal context As ITypeDescriptorContext, ByVal destinationType As Type) As Boolean
            If destinationType Is GetType(String) Then
                Return True
            Else
                Return MyBase.CanConvertTo(context, destinationType)
            End If
        End Function
        ''' <summary>
        ''' value must not be Nothing, because its runtime type is read before anything else.
        ''' </summary>
        Public Overrides Function ConvertFrom(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object) As Object
            If value.GetType Is GetType(String) Then
                ' The comparison is case-insensitive, so "IGEN", "Igen" and "igen" all give True.
                If CType(value, String).ToLower = "igen" Then
                    Return True
                ElseIf CType(value, String).ToLower = "nem" Then
                    Return False
                Else
                    ' Any other text, including an empty string, is rejected with this message, so
                    ' the edited property keeps its old value.
                    Throw New Exception("Az érték ""Igen"" vagy ""Nem"" lehet")
                End If
            Else
                Return MyBase.ConvertFrom(context, culture, value)
            End If
        End Function
        ''' <summary>
        ''' A True value becomes "Igen" and False becomes "Nem". These are the same words that
        ''' ConvertFrom accepts, so the display round-trips.
        ''' </summary>
        Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As Type) As Object
            If destinationType Is GetType(String) Then
                Return IIf(CType(value, Boolean), "Igen", "Nem")
            Else
                Return MyBase.ConvertTo(context, culture, value, destinationType)
            End If
        End Function
        Public Overrides Function GetStandardValuesSupported(ByVal context As ITypeDescriptorContext) As Boolean
            Return True
        End Function
        ''' <summary>
        ''' The dropdown lists the Boolean values themselves. The UI renders each one through
        ''' ConvertTo, so the user sees Igen and Nem.
        ''' </summary>
        Public Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As TypeConverter.StandardValuesCollection
            Dim val() As Boolean = {True, False}
            Return New StandardValuesCollection(val)
        End Function
    End Class
    ''' <summary>
    ''' One converter serves several Integer properties and picks its list by the name of the
    ''' property being edited: proxyUsed, npszamla and softwareOperation. Each list uses its own
    ''' numbering.
    ''' </summary>
    Public Class dropdownconverter : Inherits TypeConverter
        Private npProxy As List(Of String) = New List(Of String)
        Private npProxyID As List(Of String) = New List(Of String)
        ''' <summary>
        ''' The codes for this list are 1-based: code 1 is "Alap" and code 7 is "Kétnyelvű".
        ''' </summary>
        Private npszamla() As String = {"Alap", "Extra", "Csekk", "Design", "Logós", "Termékdíjas", "Kétnyelvű"}
        ''' <summary>
        ''' The codes for this list are 0-based and index it directly: 0 is "Local software" and 1
        ''' is "Online szervíz".
        ''' </summary>
        Private npSOT() As String = {"Local software", "Online szervíz"}
        ''' <summary>
        ''' The order of npProxy matches the proxy codes 0, 1 and 2 that ConvertTo and ConvertFrom
        ''' use.
        ''' </summary>
        Public Sub New()
            npProxy.Add("Nincs")
            npProxyID.Add("0")
            npProxy.Add("Alapértelmezett")
            npProxyID.Add("1")
            npProxy.Add("Dedikált")
            npProxyID.Add("2")
        End Sub
        ''' <summary>
        ''' Matching is case-insensitive on the property name. context must be non-null here, since
        ''' its PropertyDescriptor is read.
        ''' </summary>
        Public Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As TypeConverter.StandardValuesCollection
            Select Case context.PropertyDescriptor.Name.ToLower
                Case "proxyused" : Return New StandardValuesCollection(npProxy)
                Case "npszamla" : Return New StandardValuesCollection(npszamla)
                Case "softwareoperation" : Return New StandardValuesCollection(npSOT)
            End Select
            ' Properties outside the three names get no standard-value list.
            Return Nothing
        End Function
        ''' <summary>
        ''' For the three listed names this returns True for every destination type. Other
        ''' properties defer to the base class.
        ''' </summary>
        Public Overrides Function CanConvertTo(ByVal context As ITypeDescriptorContext, ByVal destinationType As Type) As Boolean
            If context.PropertyDescriptor.Name.ToUpper = "PROXYUSED" Or context.PropertyDescriptor.Name.ToUpper = "NPAFATIPUS" Or context.PropertyDescriptor.Name.ToUpper = "SOFTWAREOPERATION" Then Return True
            Return MyBase.CanConvertTo(context, destinationType)
        End Function
        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            If context.PropertyDescriptor.Name.ToUpper = "PROXYUSED" Or context.PropertyDescriptor.Name.ToUpper = "NPAFATIPUS" Or context.PropertyDescriptor.Name.ToUpper = "SOFTWAREOPERATION" Then Return True
            Return MyBase.CanConvertFrom(context, sourceType)
        End Function
        ''' <summary>
        ''' Only a non-null Int32 going to String is mapped here. Every other combination goes to
        ''' the base converter at the end.
        ''' </summary>
        Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As Type) As Object
            If destinationType Is GetType(String) Then
                If value IsNot Nothing Then
                    If value.GetType Is GetType(Int32) Then
                        If context IsNot Nothing Then
                            ' npszamla is 1-based, so the code is shifted down by one: code 3
                            ' reads npszamla(2) = "Csekk". Valid codes run from 1 to 7.
                            If context.PropertyDescriptor.Name.ToUpper = "NPSZAMLA" Then Return npszamla((value - 1))
                            ' softwareOperation indexes npSOT directly, so only 0 and 1 have an
                            ' entry.
                            If context.PropertyDescriptor.Name.ToUpper = "SOFTWAREOPERATION" Then Return npSOT(value)
                            ' Any other property name, proxyUsed included, uses the proxy wording:
                            ' 1 and 2 have names and every other number shows as "Nincs".
                            Select Case value
                                Case 1 : Return "Alapértelmezett"
                                Case 2 : Return "Dedikált"
                                Case Else : Return "Nincs"
                            End Select
                        Else
                            ' Without a context the property name is unknown, so the bare number
                            ' is shown.
                            Return value.ToString
                        End If
                    End If
                End If
            End If
            Return MyBase.ConvertTo(context, culture, value, destinationType)
        End Function
        ''' <summary>
        ''' Reverses ConvertTo for text picked from the list. value must not be Nothing, because its
        ''' type is read first.
        ''' </summary>
        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object) As Object
            If value.GetType Is GetType(String) Then
                If context.PropertyDescriptor.Name.ToUpper = "NPSZAMLA" Then
                    ' IndexOf compares the exact text. A string not in the list gives -1 + 1 = 0,
                    ' which is outside the 1-based range.
                    Return Array.IndexOf(npszamla, value) + 1
                ElseIf context.PropertyDescriptor.Name.ToUpper = "SOFTWAREOPERATION" Then
                    ' An unknown string gives -1 here, since this list is 0-based with no shift.
                    Return Array.IndexOf(npSOT, value)
                Else
                    ' Proxy text is matched case-insensitively. Anything unrecognised, "Nincs"
                    ' included, maps to 0.
                    Select Case value.ToString.ToLower
                        Case "alapértelmezett" : Return 1
                        Case "dedikált" : Return 2
                        Case Else : Return 0
                    End Select
                End If
            Else
                Return MyBase.ConvertFrom(context, culture, value)
            End If
        End Function
        ''' <summary>
        ''' Exclusive standard values limit the UI to picking from the lists above instead of typing
        ''' free text.
        ''' </summary>
        Public Overrides Function GetStandardValuesExclusive(ByVal context As ITypeDescriptorContext) As Boolean
            Return True
        End Function
        Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
            Return True
        End Function
    End Class
    ''' <summary>
    ''' Parses and validates integer text against the RangeAttribute on the edited property. Without
    ''' that attribute the bounds are 0 to 100.
    ''' </summary>
    Public Class UpDownConverter : Inherits TypeConverter

        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            Return sourceType = GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function
        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object) As Object
            ' Non-string input goes to the base converter.
            If TypeOf value IsNot String Then Return MyBase.ConvertFrom(context, culture, value)
            ' The attribute lookup needs a non-null context with a PropertyDescriptor.
            Dim r As RangeAttribute = DirectCast(context.PropertyDescriptor.Attributes(GetType(RangeAttribute)), RangeAttribute)
            ' The 0..100 fallback is the same default that UpDownValueEditor uses, so typing and
            ' the spinner agree when no range is declared.
            If r Is Nothing Then r = New RangeAttribute(0, 100)

            Dim val As Integer = 3
            Try
                ' Text that is not a number becomes a FormatException carrying the range in its
                ' message. An overflowing number raises OverflowException, which is not caught
                ' here and passes through unchanged.
                val = Convert.ToInt32(value)
            Catch ex As FormatException
                Throw New FormatException("Az érték " & (r.Min) & " és " & (r.Max) & " között lehet", ex)
            End Try

            ' Both bounds are inclusive. For Timeout, Range(5000, 60000) accepts "5000" and
            ' "60000" but rejects "4999" with the same range message.
            If val < Convert.ToInt32(r.Min) OrElse val > Convert.ToInt32(r.Max) Then
                Throw New FormatException("Az érték " & (r.Min) & " és " & (r.Max) & " között lehet")
            End If

            Return val
        End Function
        Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As Type) As Object
            ' destinationType is checked before the comparison below so that a null destination
            ' fails with a clear argument error.
            If destinationType Is Nothing Then Throw New ArgumentNullException("destinationType")

            If destinationType = GetType(String) Then
                ' The value is forced through Int32, so the shown text is always a whole number.
                Return Convert.ToInt32(value).ToString
            End If
            Return MyBase.ConvertTo(context, culture, value, destinationType)
        End Function
    End Class
    ''' <summary>
    ''' Edits an Integer property in a dropdown NumericUpDown bounded by the property's
    ''' RangeAttribute.
    ''' </summary>
    Public Class UpDownValueEditor : Inherits System.Drawing.Design.UITypeEditor

        Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
            'Tell the VS IDE that we will display a popup UI control for editing 
            'the value
            Return System.Drawing.Design.UITypeEditorEditStyle.DropDown
        End Function
        ''' <summary>
        ''' Returns value unchanged when the host supplies no editor service, so the property keeps
        ''' its old value.
        ''' </summary>
        Public Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            Dim wfes As IWindowsFormsEditorService = Nothing
            If provider IsNot Nothing Then
                'Get the editor service
                wfes = TryCast(provider.GetService(GetType(IWindowsFormsEditorService)), _
                IWindowsFormsEditorService)
            End If
            If wfes IsNot Nothing Then
                'Create the control
                Dim nup As New NumericUpDown
                ' Whole numbers only, matching the Integer properties and the integer parsing in
                ' UpDownConverter.
                nup.DecimalPlaces = 0
                'Initialize the control
                Dim r As RangeAttribute = DirectCast(context.PropertyDescriptor.Attributes(GetType(RangeAttribute)), RangeAttribute)
                If r Is Nothing Then r = New RangeAttribute(0, 100)
                ' Minimum and Maximum are set before Value. Otherwise, for Timeout at 5000, the
                ' control's default upper limit would reject the current value.
                nup.Minimum = Convert.ToInt32(r.Min)
                nup.Maximum = Convert.ToInt32(r.Max)
                ' value must be a boxed Integer. NumericUpDown throws if it lies outside the
                ' bounds set just above.
                nup.Value = DirectCast(value, Integer)
                'Show that control
                wfes.DropDownControl(nup)
                'Get the selected value from the control
                value = Convert.ToInt32(nup.Value)
            End If
            Return value
        End Function
    End Class
    <AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field)> _
Public Class RangeAttribute : Inherits Attribute
        ''' <summary>
        ''' Kept as integers but exposed as strings by Min and Max, so consumers convert back with
        ''' Convert.ToInt32.
        ''' </summary>
        Private _min, _max As Integer
        Public Sub New(ByVal min As Integer, ByVal max As Integer)
            _min = min
            _max = max
        End Sub
        ''' <summary>
        ''' The parameterless form leaves both bounds at 0.
        ''' </summary>
        Public Sub New()
        End Sub
        Public ReadOnly Property Min() As String
            Get
                Return _min.ToString
            End Get
        End Property
        Public ReadOnly Property Max() As String
            Get
                Return _max.ToString
            End Get
        End Property
        ''' <summary>
        ''' Checks the length of the string, not its numeric value: with Range(0, 8), "12345678" is
        ''' valid and "123456789" is not. theValue must not be Nothing.
        ''' </summary>
        Public Function IsValid(ByVal theValue As String) As Boolean
            Dim val As Integer = theValue.Length
            If val >= _min And val <= _max Then
                Return True
            Else : Return False
            End If
        End Function
    End Class

#End Region
    ''' <summary>
    ''' Backing fields are Protected and hold the default values a new instance starts with. Load
    ''' falls back to these defaults whenever it returns New AppSettings.
    ''' </summary>
    Protected softwarefield As Boolean = False
    Protected softwareIdfield As String = String.Empty
    Protected softwareNamefield As String = String.Empty
    ''' <summary>
    ''' The default of 0 shows as "Local software" through dropdownconverter.
    ''' </summary>
    Protected softwareOperationfield As Integer = 0
    Protected softwareMainVersionfield As String = String.Empty
    Protected softwareDevNamefield As String = String.Empty
    Protected softwareDevContactfield As String = String.Empty
    Protected softwareDevCountryCodefield As String = String.Empty
    Protected softwareDevTaxNumberfield As String = String.Empty
    Protected loginfield As String = String.Empty
    Protected taxNumberfield As String = String.Empty
    Protected passwordfield As String = String.Empty
    ''' <summary>
    ''' Each byte-array credential field starts empty rather than Nothing, so its string property
    ''' decodes to "" on a fresh instance.
    ''' </summary>
    Protected encryptpasswordfield As Byte() = New Byte() {}
    Protected signKeyfield As String = String.Empty
    Protected decKeyfield As String = String.Empty
    Protected t_tesztUsed As Boolean = False
    ''' <summary>
    ''' Starts True, unlike the other Boolean flags here.
    ''' </summary>
    Protected t_warning As Boolean = True
    Protected t_loginfield As String = String.Empty
    Protected t_taxNumberfield As String = String.Empty
    Protected t_passwordfield As String = String.Empty
    Protected t_encryptpasswordfield As Byte() = New Byte() {}
    Protected t_signKeyfield As String = String.Empty
    Protected t_decKeyfield As String = String.Empty
    ''' <summary>
    ''' Default address for test mode. A loaded config overrides it only when its XML has a t_server
    ''' element.
    ''' </summary>
    Protected t_serverfield As String = "https://api-test.eafa.nav.gov.hu/analyticsService/v1/"
    Protected mailFromfield As String = String.Empty
    Protected mailTofield As String = String.Empty
    Protected mailCCfield As String = String.Empty
    Protected mailBCCfield As String = String.Empty
    Protected mailSubjectfield As String = String.Empty
    Protected mailBodyfield As String = String.Empty
    Protected smtpHostfield As String = String.Empty
    Protected smtpPortfield As String = String.Empty
    Protected smtpAccountfield As String = String.Empty
    Protected smtpPasswordfield As String = String.Empty
    Protected encryptsmtpPasswordfield As Byte() = New Byte() {}
    Protected smtpUseSSLfield As Boolean = False
    Protected testToolUsingfield As Boolean = False
    Protected testToolPathfield As String = String.Empty
    Protected testToolCommandfield As String = String.Empty
    Protected testXSDpathfield As String = String.Empty
    ''' <summary>
    ''' Proxy code: 0 is "Nincs", 1 is "Alapértelmezett" and 2 is "Dedikált", as dropdownconverter
    ''' shows them.
    ''' </summary>
    Protected proxyUsedfield As Integer = 0
    Protected proxyfield As String = String.Empty
    Protected proxyAccountfield As String = String.Empty
    Protected proxyPasswordfield As String = String.Empty
    Protected encryptproxyPasswordfield As Byte() = New Byte() {}
    Protected proxyLocalBypassfield As Boolean = False
    ''' <summary>
    ''' Milliseconds. The default sits exactly on the lower bound of Timeout's Range(5000, 60000).
    ''' </summary>
    Protected timeoutfield As Integer = 5000

    ''' <summary>
    ''' Editor, Range and TypeConverter work as a set: the editor spins within the range, and the
    ''' converter checks typed text against the same range.
    ''' </summary>
    <Editor(GetType(UpDownValueEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Range(5000, 60000)>
    <TypeConverter(GetType(UpDownConverter))>
    <Description("A küldésnél alkalmazott Timeout érték millisecundumban")>
    <DisplayName("Timeout")>
    <Category("REST client")>
    Public Property Timeout As Integer
        Get
            Return timeoutfield
        End Get
        Set(value As Integer)
            timeoutfield = value
        End Set
    End Property

    <Description("NAV kérelmekben a számlázó programra vonatkozó (szerzői, verzió, stb.) adatok elküldése")>
    <DisplayName("Program adatok küldése")>
    <Category("Szoftver")>
    <TypeConverter(GetType(IgenNemTypeConverter))>
    Public Property software As Boolean
        Get
            Return softwarefield
        End Get
        Set(value As Boolean)
            softwarefield = value
        End Set
    End Property
    <DisplayName("Program azonosítója")>
    <Description("A számlázó program azonosítója")>
    <Category("Szoftver")>
    Public Property softwareId As String
        Get
            Return softwareIdfield
        End Get
        Set(value As String)
            softwareIdfield = value
        End Set
    End Property
    <DisplayName("Program neve")>
    <Description("A számlázó program neve")>
    <Category("Szoftver")>
    Public Property softwareName As String
        Get
            Return softwareNamefield
        End Get
        Set(value As String)
            softwareNamefield = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as 0 or 1 and shown through dropdownconverter's npSOT list, which is indexed directly
    ''' by this value.
    ''' </summary>
    <DisplayName("Program működési típusa")>
    <Description("A számlázó program működési típusa")>
    <Category("Szoftver")>
    <TypeConverter(GetType(dropdownconverter))>
    Public Property softwareOperation As Integer
        Get
            Return softwareOperationfield
        End Get
        Set(value As Integer)
            softwareOperationfield = value
        End Set
    End Property
    <DisplayName("Program fő verziója")>
    <Description("A számlázó program fő verziója")>
    <Category("Szoftver")>
    Public Property softwareMainVersion As String
        Get
            Return softwareMainVersionfield
        End Get
        Set(value As String)
            softwareMainVersionfield = value
        End Set
    End Property
    <DisplayName("Fejlesztő neve")>
    <Description("A számlázó program fejlesztőjének neve")>
    <Category("Szoftver")>
    Public Property softwareDevName As String
        Get
            Return softwareDevNamefield
        End Get
        Set(value As String)
            softwareDevNamefield = value
        End Set
    End Property
    <DisplayName("Fejlesztő email címe")>
    <Description("A számlázó program fejlesztőjének működő email címe")>
    <Category("Szoftver")>
    Public Property softwareDevContact As String
        Get
            Return softwareDevContactfield
        End Get
        Set(value As String)
            softwareDevContactfield = value
        End Set
    End Property
    <DisplayName("Fejlesztő országkódja")>
    <Description("A számlázó program fejlesztőjének országkódja")>
    <Category("Szoftver")>
    Public Property softwareDevCountryCode As String
        Get
            Return softwareDevCountryCodefield
        End Get
        Set(value As String)
            softwareDevCountryCodefield = value
        End Set
    End Property
    <DisplayName("Fejlesztő adószáma")>
    <Description("A számlázó program fejlesztőjének adószáma")>
    <Category("Szoftver")>
    Public Property softwareDevTaxNumber As String
        Get
            Return softwareDevTaxNumberfield
        End Get
        Set(value As String)
            softwareDevTaxNumberfield = value
        End Set
    End Property
    <DisplayName("Login név")>
    <Description("A technikai felhasználó login neve")>
    <Category("Felhasználó")>
    <PropertyOrder(-5)>
    Public Property login As String
        Get
            Return loginfield
        End Get
        Set(value As String)
            loginfield = value
        End Set
    End Property
    <DisplayName("Adószám")>
    <Description("Azon adózó adószámának első 8 jegye, aki az interfész szolgáltatását igénybe veszi, és akihez a technikai felhasználó tartozik")>
    <Category("Felhasználó")>
    Public Property taxNumber As String
        Get
            Return taxNumberfield
        End Get
        Set(value As String)
            taxNumberfield = value
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML. Only its byte twin encryptPassword is serialized, so the stored and
    ''' loaded value comes from there.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()>
    <DisplayName("Jelszó")>
    <Description("Technikai felhasználó jelszava")>
    <Category("Felhasználó")>
    <PasswordPropertyText(True)>
    Public Property password As String
        Get
            ' Reads the byte twin, not passwordfield, so a value loaded from XML is visible here
            ' even though passwordfield was never set.
            Return System.Text.Encoding.UTF8.GetString(encryptPassword)
        End Get
        Set(value As String)
            ' Both fields are updated together. The bytes are the UTF-8 encoding of the text,
            ' which is what the getter decodes.
            passwordfield = value
            encryptPassword = System.Text.Encoding.UTF8.GetBytes(value)
        End Set
    End Property
    ''' <summary>
    ''' Written as base64 under the element name "password". That name is free in the XML because
    ''' the string property itself is ignored.
    ''' </summary>
    <Xml.Serialization.XmlElement(DataType:="base64Binary", ElementName:="password")>
    <Browsable(False)>
    Public Property encryptPassword As Byte()
        Get
            Return encryptpasswordfield
        End Get
        Set(value As Byte())
            encryptpasswordfield = value
        End Set
    End Property
    <DisplayName("Aláíró kulcs")>
    <Description("A technikai felhasználó aláírókulcsa")>
    <Category("Felhasználó")>
    Public Property signKey As String
        Get
            Return signKeyfield
        End Get
        Set(value As String)
            signKeyfield = value
        End Set
    End Property
    <DisplayName("Csere kulcs")>
    <Description("Technikai felhasználó cserekulcsa")>
    <Category("Felhasználó")>
    Public Property decKey As String
        Get
            Return decKeyfield
        End Get
        Set(value As String)
            decKeyfield = value
        End Set
    End Property
    ''' <summary>
    ''' Yes/No flag edited through IgenNemTypeConverter, like the other Boolean settings.
    ''' </summary>
    <Description("A program teszt felhasználó adatokkal a NAV teszt szerverére küldi a jelentéseket")>
    <DisplayName("Teszt mód használata")>
    <Category("Teszt üzem")>
    <TypeConverter(GetType(IgenNemTypeConverter))>
    Public Property tesztUsed As Boolean
        Get
            Return t_tesztUsed
        End Get
        Set(value As Boolean)
            t_tesztUsed = value
        End Set
    End Property
    <Description("Teszt üzemmóddban küldés figyelmeztetés")>
    <DisplayName("Teszt figyelmeztetés")>
    <Category("Teszt üzem")>
    <TypeConverter(GetType(IgenNemTypeConverter))>
    Public Property tesztWarning As Boolean
        Get
            Return t_warning
        End Get
        Set(value As Boolean)
            t_warning = value
        End Set
    End Property
    <DisplayName("TESZT login név")>
    <Description("A technikai felhasználó login neve")>
    <Category("Teszt üzem")>
    <PropertyOrder(-5)>
    Public Property t_login As String
        Get
            Return t_loginfield
        End Get
        Set(value As String)
            t_loginfield = value
        End Set
    End Property
    <DisplayName("TESZT adószám")>
    <Description("Azon adózó adószámának első 8 jegye, aki az interfész szolgáltatását igénybe veszi, és akihez a technikai felhasználó tartozik")>
    <Category("Teszt üzem")>
    Public Property t_taxNumber As String
        Get
            Return t_taxNumberfield
        End Get
        Set(value As String)
            t_taxNumberfield = value
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as password: the text is ignored by XML and stored only as UTF-8 bytes in
    ''' t_encryptPassword.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()>
    <DisplayName("TESZT jelszó")>
    <Description("Technikai felhasználó jelszava")>
    <Category("Teszt üzem")>
    <PasswordPropertyText(True)>
    Public Property t_password As String
        Get
            Return System.Text.Encoding.UTF8.GetString(t_encryptPassword)
        End Get
        Set(value As String)
            t_passwordfield = value
            t_encryptPassword = System.Text.Encoding.UTF8.GetBytes(value)
        End Set
    End Property
    ''' <summary>
    ''' Serialized as base64 under the element name "t_password".
    ''' </summary>
    <Xml.Serialization.XmlElement(DataType:="base64Binary", ElementName:="t_password")>
    <Browsable(False)>
    Public Property t_encryptPassword As Byte()
        Get
            Return t_encryptpasswordfield
        End Get
        Set(value As Byte())
            t_encryptpasswordfield = value
        End Set
    End Property
    <DisplayName("TESZT aláíró kulcs")>
    <Description("A technikai felhasználó aláírókulcsa")>
    <Category("Teszt üzem")>
    Public Property t_signKey As String
        Get
            Return t_signKeyfield
        End Get
        Set(value As String)
            t_signKeyfield = value
        End Set
    End Property
    <DisplayName("TESZT csere kulcs")>
    <Description("Technikai felhasználó cserekulcsa")>
    <Category("Teszt üzem")>
    Public Property t_decKey As String
        Get
            Return t_decKeyfield
        End Get
        Set(value As String)
            t_decKeyfield = value
        End Set
    End Property
    ''' <summary>
    ''' Starts with the address assigned to t_serverfield.
    ''' </summary>
    <DisplayName("TESZT szerver címe")>
    <Description("A NAV teszt szerverének címe, ahová teszt módban a kérések mennek")>
    <Category("Teszt üzem")>
    Public Property t_server As String
        Get
            Return t_serverfield
        End Get
        Set(value As String)
            t_serverfield = value
        End Set
    End Property
    <DisplayName("Feladó")>
    <Description("A levél küldőjének email címe")>
    <Category("Levélküldés")>
    Public Property mailFrom As String
        Get
            Return mailFromfield
        End Get
        Set(value As String)
            mailFromfield = value
        End Set
    End Property
    <DisplayName("Címzett")>
    <Description("A levél címzettjének email címe")>
    <Category("Levélküldés")>
    Public Property mailTo As String
        Get
            Return mailTofield
        End Get
        Set(value As String)
            mailTofield = value
        End Set
    End Property
    <DisplayName("Másolat címzettje")>
    <Description("A levélmásolat címzettjének email címe")>
    <Category("Levélküldés")>
    Public Property mailCC As String
        Get
            Return mailCCfield
        End Get
        Set(value As String)
            mailCCfield = value
        End Set
    End Property
    <DisplayName("Titkos másolat címzettje")>
    <Description("A titkos levélmásolat címzettjének email címe")>
    <Category("Levélküldés")>
    Public Property mailBCC As String
        Get
            Return mailBCCfield
        End Get
        Set(value As String)
            mailBCCfield = value
        End Set
    End Property
    <DisplayName("Tárgy")>
    <Description("A levél tárgya")>
    <Category("Levélküldés")>
    Public Property mailSubject As String
        Get
            Return mailSubjectfield
        End Get
        Set(value As String)
            mailSubjectfield = value
        End Set
    End Property
    ''' <summary>
    ''' Edited with the multiline string editor, so the body can span several lines.
    ''' </summary>
    <Editor(GetType(System.ComponentModel.Design.MultilineStringEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <DisplayName("Levél szövege")>
    <Description("Alapértelmezett szöveg, amely minden levélben elküldésre kerül")>
    <Category("Levélküldés")>
    Public Property mailBody As String
        Get
            Return mailBodyfield
        End Get
        Set(value As String)
            mailBodyfield = value
        End Set
    End Property
    <DisplayName("SMTP host")>
    <Description("A levélküldő szolgáltató host neve vagy IP címe")>
    <Category("SMTP beállítások")>
    Public Property smtpHost As String
        Get
            Return smtpHostfield
        End Get
        Set(value As String)
            smtpHostfield = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text. Any numeric parsing is left to whoever reads the setting.
    ''' </summary>
    <DisplayName("SMTP port")>
    <Description("A levélküldő szolgáltató poetja")>
    <Category("SMTP beállítások")>
    Public Property smtpPort As String
        Get
            Return smtpPortfield
        End Get
        Set(value As String)
            smtpPortfield = value
        End Set
    End Property
    <DisplayName("SMTP account")>
    <Description("A feladó levelezési fiókjának belépési neve")>
    <Category("SMTP beállítások")>
    Public Property smtpAccount As String
        Get
            Return smtpAccountfield
        End Get
        Set(value As String)
            smtpAccountfield = value
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as password: only the base64 twin encryptsmtpPassword reaches the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()>
    <DisplayName("SMTP password")>
    <Description("A feladó levelezési fiókjának belépési jelszava")>
    <Category("SMTP beállítások")>
    <PasswordPropertyText(True)>
    Public Property smtpPassword As String
        Get
            Return System.Text.Encoding.UTF8.GetString(encryptsmtpPassword)
        End Get
        Set(value As String)
            smtpPasswordfield = value
            encryptsmtpPassword = System.Text.Encoding.UTF8.GetBytes(value)
        End Set
    End Property
    ''' <summary>
    ''' Serialized as base64 under the element name "smtpPassword".
    ''' </summary>
    <Xml.Serialization.XmlElement(DataType:="base64Binary", ElementName:="smtpPassword")>
    <Browsable(False)>
    Public Property encryptsmtpPassword As Byte()
        Get
            Return encryptsmtpPasswordfield
        End Get
        Set(value As Byte())
            encryptsmtpPasswordfield = value
        End Set
    End Property
    <Description("A levélküldő szolgáltató SSL hitelesítést igényel")>
    <DisplayName("SSL használata")>
    <Category("SMTP beállítások")>
    <TypeConverter(GetType(IgenNemTypeConverter))>
    Public Property smtpUseSSL As Boolean
        Get
            Return smtpUseSSLfield
        End Get
        Set(value As Boolean)
            smtpUseSSLfield = value
        End Set
    End Property
    <Description("Használ-e harmadik féltől származó XML validátor programot?")>
    <DisplayName("3rd XML validátor")>
    <Category("XML validáció")>
    <PropertyOrder(-1)>
    <TypeConverter(GetType(IgenNemTypeConverter))>
    Public Property testToolUsing As Boolean
        Get
            Return testToolUsingfield
        End Get
        Set(value As Boolean)
            testToolUsingfield = value
        End Set
    End Property
    ''' <summary>
    ''' Edited with a file-picker dialog, as is testXSDpath below.
    ''' </summary>
    <DisplayName("3rd XML validátor útvonala")>
    <Description("A harmadik féltől származó XML validátor program elérési útvonala")>
    <Category("XML validáció")>
    <Editor(GetType(System.Windows.Forms.Design.FileNameEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property testToolPath As String
        Get
            Return testToolPathfield
        End Get
        Set(value As String)
            testToolPathfield = value
        End Set
    End Property
    <Description("A harmadik féltől származó XML validátor program paramétersora {0} az XML fájl, {1} az XSD fájl behelyettesítése")>
    <DisplayName("3rd XML validátor parancs")>
    <Category("XML validáció")>
    Public Property testToolCommand As String
        Get
            Return testToolCommandfield
        End Get
        Set(value As String)
            testToolCommandfield = value
        End Set
    End Property
    <DisplayName("XSD fájl útvonala")>
    <Description("A validáció alapjául szolgáló XSD fájl elérési útvonala")>
    <Category("XML validáció")>
    <Editor(GetType(System.Windows.Forms.Design.FileNameEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property testXSDpath As String
        Get
            Return testXSDpathfield
        End Get
        Set(value As String)
            testXSDpathfield = value
        End Set
    End Property
    ''' <summary>
    ''' Holds 0, 1 or 2, chosen from a fixed list by dropdownconverter because its standard values
    ''' are exclusive.
    ''' </summary>
    <Description("A kapcsolat elérése proxyn kesreztül történik?")>
    <DisplayName("Proxy használata")>
    <Category("PROXY")>
    <TypeConverter(GetType(dropdownconverter))>
    Public Property proxyUsed As Integer
        Get
            Return proxyUsedfield
        End Get
        Set(value As Integer)
            proxyUsedfield = value
        End Set
    End Property
    <Description("A proxy szerver címe és portja")>
    <DisplayName("PROXY cím és port")>
    <Category("PROXY")>
    Public Property proxy As String
        Get
            Return proxyfield
        End Get
        Set(value As String)
            proxyfield = value
        End Set
    End Property
    <Description("A proxy szerver felhaználó neve")>
    <DisplayName("Felhasználónév")>
    <Category("PROXY")>
    Public Property proxyAccount As String
        Get
            Return proxyAccountfield
        End Get
        Set(value As String)
            proxyAccountfield = value
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as password, except that the getter and setter use encryptproxyPasswordfield
    ''' directly instead of the byte property.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()>
    <Description("A proxy szerver felhasználó jelszava")>
    <DisplayName("Jelszó")>
    <Category("PROXY")>
    <PasswordPropertyText(True)>
    Public Property proxyPassword As String
        Get
            Return System.Text.Encoding.UTF8.GetString(encryptproxyPasswordfield)
        End Get
        Set(value As String)
            proxyPasswordfield = value
            encryptproxyPasswordfield = System.Text.Encoding.UTF8.GetBytes(value)
        End Set
    End Property
    ''' <summary>
    ''' Serialized as base64 under the element name "proxyPassword".
    ''' </summary>
    <Xml.Serialization.XmlElement(DataType:="base64Binary", ElementName:="proxyPassword")>
    <Browsable(False)>
    Public Property encryptproxyPassword As Byte()
        Get
            Return encryptproxyPasswordfield
        End Get
        Set(value As Byte())
            encryptproxyPasswordfield = value
        End Set
    End Property
    ''' <summary>
    ''' Yes/No flag shown through IgenNemTypeConverter.
    ''' </summary>
    <Description("Helyi IP címekre proxihasználat nélküli küldés?")>
    <DisplayName("Bypass Local")>
    <Category("PROXY")>
    <TypeConverter(GetType(IgenNemTypeConverter))>
    Public Property proxyLocalBypass As Boolean
        Get
            Return proxyLocalBypassfield
        End Get
        Set(value As Boolean)
            proxyLocalBypassfield = value
        End Set
    End Property
End Class
