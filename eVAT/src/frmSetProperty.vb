''' <summary>
''' Dialog for editing settings in PropertyGrid1, where Button1's Enabled state serves as the
''' unsaved-changes flag. Any value change enables it, and clicking it disables it and closes the
''' form with DialogResult.Yes. Any other close while it is enabled asks for confirmation, and the
''' result otherwise stays No.
''' </summary>
Public Class frmSetProperty
    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Button1.Enabled = True
    End Sub

    Private Sub frmSetProperty_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Button1.Enabled Then
            ' Answering No keeps the form open. Answering Yes lets it close with the No result set
            ' in the constructor.
            If MessageBox.Show("Biztosan kilép, és elveti a változtatásokat?", "Paraméterek", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Disabled before Close so that FormClosing sees no pending changes and does not prompt.
        Button1.Enabled = False
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Me.DialogResult = Windows.Forms.DialogResult.No
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmSetProperty_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Widen the label column of the grid's internal PropertyGridView through its LabelRatio property.
            Dim myPropertyInfo As Reflection.PropertyInfo = Me.PropertyGrid1.GetType().GetProperty("Controls")
            ' Reading Controls by reflection and setting LabelRatio on an Object both rely on late
            ' binding. Any failure is only traced, and the grid keeps its default layout.
            Dim gridControls = CType(myPropertyInfo.GetValue(Me.PropertyGrid1, Nothing), System.Windows.Forms.Control.ControlCollection)
            For Each ctl As Object In gridControls
                Dim tipus = ctl.GetType()
                If "PropertyGridView" = tipus.Name Then
                    ctl.LabelRatio = 4
                    Me.PropertyGrid1.HelpVisible = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine(ex)
        End Try

    End Sub
End Class
