''' <summary>
''' The dialogs that the test programs open through the library.
''' </summary>
Public Class UIUtils

    ''' <summary>
    ''' For Utils.ExceptionHandler: tells the user the exception's message; the library then goes on
    ''' without throwing.
    ''' </summary>
    Public Shared Sub ExceptionHandling(sender As Object, args As ErrorHandlingEventArgs)
        MessageBox.Show(args.Exception.Message, "Hiba", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Shows the settings in frmSetProperty and saves them to OnlineSzamla.config when the user
    ''' stores them ("Tárol"). The grid edits the settings in place, so when the user discards, they
    ''' get back the values stored in OnlineSzamla.config.
    ''' </summary>
    Public Shared Sub Settings(settings As AppSettings)
        Using dialog As New frmSetProperty
            dialog.PropertyGrid1.SelectedObject = settings
            If dialog.ShowDialog() = DialogResult.Yes Then
                settings.Save()
            Else
                Dim stored = settings.Load()
                For Each p In GetType(AppSettings).GetProperties()
                    If p.CanWrite AndAlso Not p.IsDefined(GetType(System.Xml.Serialization.XmlIgnoreAttribute), False) Then p.SetValue(settings, p.GetValue(stored))
                Next
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Shows a file as XML in frmFileViewer; an empty name shows the XSD file of the settings.
    ''' </summary>
    Public Shared Sub ShowViewer(fileName As String)
        If String.IsNullOrEmpty(fileName) Then fileName = Utils.XSDFilePath
        Using viewer As New frmFileViewer
            viewer.Text = fileName
            viewer.XMLencoding = System.Text.Encoding.UTF8
            viewer.XMLString = System.IO.File.ReadAllText(fileName)
            viewer.ShowDialog()
        End Using
    End Sub
End Class
