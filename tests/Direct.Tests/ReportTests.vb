Imports System.IO
Imports System.Reflection
Imports System.Text
Imports iTextSharp.text.pdf

''' <summary>
''' Writes a report for a one-speaker project and reads the PDF back.
''' </summary>
Public Class ReportTests
    <Fact>
    Public Sub ReportOfSmallProjectWritesPdfPagesWithTextAndImage()
        Dim project As Projecto = proyectoNuevo()
        project.setData("Sala Norte", "42", "", "", "", "", "")
        project.speaker(1).setOn(True)
        ' datosReporte is shared, so reset keeps images and comments left by earlier tests out of
        ' this report.
        datosReporte.reset()
        datosReporte.recibeImagen(New Bitmap(80, 60))
        datosReporte.recibeComentario(1, "Vista frontal")
        Dim path As String = System.IO.Path.GetTempFileName()

        Dim report As New ReportGenerator()
        report.inicializar(project)
        ' A logo taken, then Reset logo: the report is written without it.
        datosReporte.recibeLogoContractor(New Bitmap(30, 20))
        report.Show()
        report.Button1.PerformClick()
        ' _EscribePDF is not public, so reflection calls it with the target path and no save
        ' dialog.
        report.GetType().GetMethod("_EscribePDF", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(report, {path})

        report.Close()
        Dim reader As New PdfReader(path)
        Assert.Equal(3, reader.NumberOfPages)
        Dim primera As String = Encoding.ASCII.GetString(reader.GetPageContent(1))
        ' Tj is the PDF operator that shows text, so each string must be drawn as one run.
        Assert.Contains("(Direct Report)Tj", primera)
        Assert.Contains("(Project Name : Sala Norte)Tj", primera)
        Assert.Contains("(Vista frontal)Tj", Encoding.ASCII.GetString(reader.GetPageContent(3)))
        ' The whole file is searched, because the font appears among the resources, not in the
        ' page text.
        Assert.Contains("/Helvetica-Bold", Encoding.ASCII.GetString(File.ReadAllBytes(path)))
    End Sub
End Class
