''' <summary>
''' Keeps a project's descriptive fields and a set of text boxes in step in both directions.
''' inicializar stores the project, actualizar copies its datos into the boxes, and each TextChanged
''' handler writes its box back to datos. inicializar must run before actualizar or any edit,
''' because every other member reads the stored project. Button11 opens a report window on the same
''' project.
''' </summary>
Public Class ControlDatosProjecto

    Private project As Projecto

    Public Sub inicializar(ByVal project_ As Projecto)
        project = project_
    End Sub

    Public Sub actualizar()
        ' Each assignment raises that box's TextChanged, whose handler writes the same value back
        ' into datos, so filling the boxes leaves the data unchanged.
        jName.Text = project.datos.projectName
        jn.Text = project.datos.projectNumber
        jClient.Text = project.datos.projectClient
        jAddress.Text = project.datos.projectAddress
        jCreatedBy.Text = project.datos.projectCreatedBy
        jDate.Text = project.datos.projectDate
        jComments.Text = project.datos.projectComments
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        nuevaVentanaReportGenerator()
    End Sub
    Public Sub refrescarControlesLayers()


    End Sub

#Region "ventanas"

    Private Sub nuevaVentanaReportGenerator()

        Dim v As ReportGenerator
        ' The report window receives the shared project instance, not a snapshot, and TopMost
        ' keeps it above this control's window.
        v = New ReportGenerator
        v.Visible = True
        v.inicializar(project)
        v.TopMost = True
    End Sub

#End Region
#Region "edicion project data"
    ''' <summary>
    ''' Each handler copies the box's whole text on every change, so datos follows the boxes as the
    ''' user types.
    ''' </summary>
    Private Sub jName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jName.TextChanged
        project.datos.projectName = jName.Text
    End Sub
    Private Sub jn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jn.TextChanged
        project.datos.projectNumber = jn.Text
    End Sub
    Private Sub jClient_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jClient.TextChanged
        project.datos.projectClient = jClient.Text
    End Sub
    Private Sub jAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jAddress.TextChanged
        project.datos.projectAddress = jAddress.Text
    End Sub
    Private Sub jCreatedBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCreatedBy.TextChanged
        project.datos.projectCreatedBy = jCreatedBy.Text
    End Sub
    Private Sub jDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jDate.TextChanged
        project.datos.projectDate = jDate.Text
    End Sub
    Private Sub jComments_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jComments.TextChanged
        project.datos.projectComments = jComments.Text
    End Sub

#End Region
End Class
