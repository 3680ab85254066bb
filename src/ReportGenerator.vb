' Builds a letter-size PDF report of a speaker project with iTextSharp, and drives the form that
' collects the report's project text, attached images, per-image comments and contractor logo.
' inicializar must run first: it stores the Projecto that every section writer reads and fills the
' form from it. Saving goes from the button handler through a save dialog into _EscribePDF, which
' opens one Document and passes it through a fixed chain of add functions, each adding its section
' and returning the same Document. Image counts, images, comments and the logo live in the shared
' datosReporte object, which the form's image and logo handlers keep up to date; every section
' that lists speakers includes only those that are on and whose layer is on.
Imports System
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO

'iTextSharp es el plugin que genera documentos pdf. 


Public Class ReportGenerator
    ''' <summary>
    ''' Set only by inicializar; every section writer reads speakers, layers and project data
    ''' through it, so inicializar must run before _EscribePDF.
    ''' </summary>
    Dim project As Projecto
    ''' <summary>
    ''' Set True by _EscribePDF when the count of printed speakers reaches
    ''' numeroDeCajasParaModoNuevaPagina; addResumen then starts the speaker summary on its own page
    ''' instead of after two blank lines.
    ''' </summary>
    Dim modoNuevaPagina As Boolean = False
    'Cuantas cajas debe haber para que el resumen general de cajas aparezca en una pagina nueva?
    Dim numeroDeCajasParaModoNuevaPagina As Integer = 16


#Region "override"
    ''' <summary>
    ''' Takes the project the report will describe, copies its descriptive fields into the form's
    ''' text boxes, points the image selector at image 1 (or 0 when there are no images) and
    ''' restores the contractor logo from the saved path if that file still exists.
    ''' </summary>
    Public Sub inicializar(ByVal project_ As Projecto)
        project = project_

        ' datos del proyecto
        jName.Text = project.datos.projectName
        jn.Text = project.datos.projectNumber
        jClient.Text = project.datos.projectClient
        jAddress.Text = project.datos.projectAddress
        jCreatedBy.Text = project.datos.projectCreatedBy
        jDate.Text = project.datos.projectDate
        jComments.Text = project.datos.projectComments

        ' The selector is 1-based when images exist, and 0 marks that there are none, a rule the
        ' ValueChanged handler also keeps. Setting Value raises jNumeroDeImagen_ValueChanged when
        ' it changes the value, which loads that image's picture and comment into the form.
        If (datosReporte.numeroDeImagenes = 0) Then
            jNumeroDeImagen.Value = 0
        Else
            jNumeroDeImagen.Value = 1
        End If

        'Archivo de la imagen del logo del contratista
        If (Config.pathDeContractorLogo.Equals("")) Then
        Else
            Dim path As String = Config.pathDeContractorLogo

            ' A saved path whose file has since disappeared is treated as no logo, so
            ' addLogoContractor skips the logo and muestraContractorLogo shows nothing.
            If (File.Exists(path)) Then
                'Create a bitmap
                Dim tempBMP As New Bitmap(100, 100)
                tempBMP = Bitmap.FromFile(path)
                ' recibeLogoContractor stores the loaded bitmap first, because
                ' muestraContractorLogo reads datosReporte.logoContractor to build the on-screen
                ' preview.
                datosReporte.recibeLogoContractor(tempBMP)
                muestraContractorLogo()
            Else
                ' Clearing the path matters for muestraContractorLogo, which treats any non-empty
                ' path as meaning that logoContractor holds a bitmap.
                Config.pathDeContractorLogo = ""
                datosReporte.existeLogoContractor = False
                datosReporte.logoContractor = Nothing
            End If


        End If

    End Sub
#End Region

#Region "PDF"
    ''' <summary>
    ''' Writes the whole report to path. Sections are appended in a fixed order: the cover page
    ''' (title, logos, main image, project data), the deployment table on a new page, the speaker
    ''' summary, the power rating tables, the image pages and the disclaimer. Each add function
    ''' returns the Document it was given, and the reassignments keep that one instance flowing
    ''' through the chain.
    ''' </summary>
    Private Sub _EscribePDF(ByVal path As String)
        '            Parametros
        'path: ruta en la que se guardara el documento pdf
        '
        '       Descripciˇn
        'Escribe el reporte en pdf.  Dicho documento generado se guarda, 
        'donde ?Y como se envia?
        'Ir viendo e imprimiendo los resultados mientras se lleva a
        'cabo el proceso de escritura

        Dim document As New Document()
        ' The page size is set before Open so that the first page gets it. The fixed logo and
        ' image coordinates used later are in points measured from the lower-left corner of this
        ' 612 x 792 page.
        document.SetPageSize(iTextSharp.text.PageSize.LETTER)
        ' FileMode.Create replaces any existing file at path. The writer is attached before Open
        ' so that all content added afterwards goes to this stream.
        PdfWriter.GetInstance(document, New FileStream(path, FileMode.Create))

        document.Open()

        'Si hay demasiados speakers o Subwoofers, escribe los 
        'resultados en una segunda hoja con mucho

        'Contar cuantas cajas se van a imprimir. 
        Dim numeroDeCajasAImprimir As Integer = 0
        ' Counts the rows the deployment table will print. It uses the same on-and-layer-on test
        ' as addTablaLocations, addResumen and addSpecialPowerRatingInfo, over speakers 1 to
        ' numeroDeSpeakers.
        For i As Integer = 1 To project.numeroDeSpeakers
            If (project.speaker(i).isOn() And project.layer(project.speaker(i).getLayer).isOn()) Then
                numeroDeCajasAImprimir += 1
            End If
        Next


        ' With the default threshold of 16, a project with 15 visible speakers keeps the summary
        ' on the same page as the deployment table, while 16 moves it to a new page.
        If (numeroDeCajasAImprimir >= numeroDeCajasParaModoNuevaPagina) Then
            modoNuevaPagina = True
        End If


        '1. Añadir Titulo ======================================================================
        '    Titulo principal=================================================================
        document = addTitulo(document)
        ' Logos and the main image are placed at absolute positions, so adding them before the
        ' project data does not push the data table down the page.
        document = addImagenesTitulo(document)
        '    Datos del proyecto===============================================================
        document = addProjectData(document)
        'Tabla de speakers 
        '   n        model       x       y       z       theta1      Theta2
        '   1        J1-S        x       y       z       Horizontal  Inclinacion


        document = addTablaLocations(document)
        ' addResumen reads modoNuevaPagina, so the speaker count above must be settled before this
        ' call.
        document = addResumen(document)
        ' Starts a new page only when at least one visible speaker has a model with a power rating
        ' table.
        document = addSpecialPowerRatingInfo(document)
        ' Adds nothing when there are no images; otherwise the images go two per page, each pair
        ' on a new page.
        document = addImagenes(document)
        ' The disclaimer follows on whatever page the last section ended on.
        document = addDisclaimer(document)
        '  Imprimir en el pdf el disclaimer===============================================================

        document.Close()


    End Sub
    '## addImagenesTitulo
    Private Function addImagenesTitulo(ByVal document As Document)
        ' The contractor logo is centred at (500, 710) and the Direct logo at (120, 710), and the
        ' Jalmeto logo is centred at (300, 150). The cover image has its lower-left corner at
        ' (100, 230).
        document = addLogoContractor(document)
        document = addLogoDirect(document)
        document = addLogoJalmeto(document)
        document = addImagenPrincipal(document)
        Return document
    End Function
    '## addImagenPrincipal
    Private Function addImagenPrincipal(ByVal document As Document)
        ' 0 means that no image has been marked principal with jCheckPrincipal, so the cover page
        ' gets no picture. Any other value is a 1-based index into datosReporte.imagen.
        If (datosReporte.numeroDeImagenPrincipal = 0) Then
            Return document
        End If

        Dim newHeight As Integer
        Dim bm As Bitmap = datosReporte.imagen(datosReporte.numeroDeImagenPrincipal)

        ' The bitmap is encoded as PNG in memory and handed to iTextSharp as bytes; the Width and
        ' Height of img then come from that encoding.
        Dim img As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(bytesDeImagen(bm, System.Drawing.Imaging.ImageFormat.Png))
        ' (100, 230) is the lower-left corner, so the picture grows upward from there as its
        ' scaled height increases.
        img.SetAbsolutePosition(100, 230)

        Dim maxWidth As Integer = 400
        ' Scales the picture to 400 points wide and keeps the aspect ratio. An 800 x 600 image
        ' gives 600 * 400 / 800 = 300, so it is drawn 400 x 300 and reaches up to y = 530. The
        ' Double quotient is rounded when it is stored in the Integer.
        newHeight = (img.Height * maxWidth) / img.Width
        img.ScaleAbsolute(maxWidth, newHeight)
        document.Add(img)

        Return document
    End Function
    '## addLogoJalmeto
    Private Function addLogoJalmeto(ByVal document As Document)

        ' GetHbitmap gives a GDI handle for the embedded resource, and FromHbitmap builds a new
        ' Bitmap from it, which is then encoded as PNG for iTextSharp.
        Dim bitmap As Bitmap = System.Drawing.Image.FromHbitmap(My.Resources.dsl_logo_color1.GetHbitmap())
        Dim logoImage As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(bytesDeImagen(bitmap, Imaging.ImageFormat.Png))


        Dim imageHeight As Double = bitmap.Height
        Dim maxHeight As Double = 100
        Dim imageWidth As Double = bitmap.Width
        Dim maxWidth As Double = 0
        Dim percentage As Double = 0.0
        maxWidth = 200

        ' Fits the logo into a 200 x 100 box: it is first scaled to 100 points high and then, if
        ' that makes it wider than 200, both sides shrink by the same factor. A 400 x 100 bitmap
        ' gives percentage 1 and width 400, then percentage 0.5, so it is drawn 200 x 50.
        percentage = maxHeight / imageHeight
        maxWidth = percentage * imageWidth

        If (maxWidth > 200) Then
            percentage = 200 / maxWidth
            maxHeight = percentage * maxHeight
            maxWidth = 200
        End If

        ' Subtracting half the drawn size centres the logo at (300, 150) whatever its final size;
        ' for the 200 x 50 case the lower-left corner is (200, 125).
        Dim posicionHorizontal As Double = 300 - maxWidth / 2
        Dim posicionVertical As Double = 150 - maxHeight / 2


        logoImage.SetAbsolutePosition(posicionHorizontal, posicionVertical)
        logoImage.ScaleAbsolute(maxWidth, maxHeight)

        document.Add(logoImage)
        Return document
    End Function

    '## addLogoDirect
    Private Function addLogoDirect(ByVal document As Document)

        ' Same resource conversion as addLogoJalmeto, but the bitmap is encoded as BMP rather than
        ' PNG before iTextSharp reads it.
        Dim bitmap As Bitmap = System.Drawing.Image.FromHbitmap(My.Resources.logoAzulNuevo.GetHbitmap())
        Dim logoImage As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(bytesDeImagen(bitmap, Imaging.ImageFormat.Bmp))


        Dim imageHeight As Double = bitmap.Height
        Dim maxHeight As Double = 100
        Dim imageWidth As Double = bitmap.Width
        Dim maxWidth As Double = 0
        Dim percentage As Double = 0.0
        maxWidth = 100

        ' Same fit as addLogoJalmeto but in a 100 x 100 box: a 300 x 150 bitmap scales to 200 x
        ' 100, then to 100 x 50.
        percentage = maxHeight / imageHeight
        maxWidth = percentage * imageWidth

        If (maxWidth > 100) Then
            percentage = 100 / maxWidth
            maxHeight = percentage * maxHeight
            maxWidth = 100
        End If

        ' Centres the logo at (120, 710); a 100 x 50 result gets its lower-left corner at (70,
        ' 685).
        Dim posicionHorizontal As Double = 120 - maxWidth / 2
        Dim posicionVertical As Double = 710 - maxHeight / 2


        logoImage.SetAbsolutePosition(posicionHorizontal, posicionVertical)
        logoImage.ScaleAbsolute(maxWidth, maxHeight)

        document.Add(logoImage)
        Return document
    End Function


    '## addLogoContractor
    Private Function addLogoContractor(ByVal document As Document)
        ' existeLogoContractor is cleared by inicializar when the saved file is missing and by
        ' Button1_Click. When it is False, the cover page has no contractor logo.
        If (datosReporte.existeLogoContractor = False) Then
            Return document
        End If


        ' A copy of the stored logo is encoded, while the sizes below are read from
        ' datosReporte.logoContractor itself; both describe the same pixels.
        Dim bitmap As Bitmap = New Bitmap(datosReporte.logoContractor)
        Dim logoImage As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(bytesDeImagen(bitmap, Imaging.ImageFormat.Bmp))

        Dim imageHeight As Double = datosReporte.logoContractor.Height
        Dim maxHeight As Double = 100
        Dim imageWidth As Double = datosReporte.logoContractor.Width
        Dim maxWidth As Double = 0
        Dim percentage As Double = 0.0
        maxWidth = 100

        ' Same 100 x 100 fit as addLogoDirect. A 50 x 200 logo becomes 25 x 100 and stays within
        ' the box without the width correction.
        percentage = maxHeight / imageHeight
        maxWidth = percentage * imageWidth

        If (maxWidth > 100) Then
            percentage = 100 / maxWidth
            maxHeight = percentage * maxHeight
            maxWidth = 100
        End If

        ' Centres the logo at (500, 710), across the page from the addLogoDirect logo; a 25 x 100
        ' result starts at (487.5, 660).
        Dim posicionHorizontal As Double = 500 - maxWidth / 2
        Dim posicionVertical As Double = 710 - maxHeight / 2


        logoImage.SetAbsolutePosition(posicionHorizontal, posicionVertical)
        logoImage.ScaleAbsolute(maxWidth, maxHeight)

        document.Add(logoImage)
        Return document
    End Function
    '## addSpecialPowerRatingInfo
    Private Function addSpecialPowerRatingInfo(ByVal document As Document)
        '            Parámetros
        'document: documento a escribir. page: page.3

        '               Descripciˇn
        'Información específica de la potencia que proporciona el amplificador. 
        'Potencia máxima y los ohmios optimos de cada caja.


        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 20, iTextSharp.text.Font.BOLD, BaseColor.BLACK)


        ' add a paragraph with alignment set to right
        Dim paragraph As New Paragraph()
        paragraph.Alignment = Element.ALIGN_RIGHT

        'Titulo
        Dim p As New Paragraph("Special Power Rating info", smallFont)
        ' The heading is built before the scan but is added to the document only if some visible
        ' speaker has one of the listed models.
        p.Alignment = Element.ALIGN_CENTER
        paragraph.Add(p)
        paragraph.Add(nl())

        '=================
        '|   LISTA COSAS IMPRIMIR
        '=================
        Dim hay_sh96 As Boolean = False
        ' There is one flag per model that has a table written in code, plus
        ' hay_algo_que_imprimir, which becomes True when any of them is set and decides whether
        ' the section appears at all.
        Dim hay_sh62 As Boolean = False
        Dim hay_j1 As Boolean = False
        Dim hay_j2 As Boolean = False
        Dim hay_j3 As Boolean = False
        Dim hay_j4 As Boolean = False
        Dim hay_j5 As Boolean = False
        Dim hay_j6 As Boolean = False
        Dim hay_sm80f As Boolean = False
        Dim hay_j7 As Boolean = False
        Dim hay_algo_que_imprimir As Boolean = False
        ' Scans visible speakers only. Several speakers of one model still produce a single table,
        ' because a flag is only ever set to True.
        For i As Integer = 1 To project.numeroDeSpeakers
            If (project.speaker(i).isOn() And project.layer(project.speaker(i).getLayer).isOn()) Then
                ' Names are compared with Equals, so they must match exactly, including case and
                ' spacing; a model whose name is not checked here gets no table.
                If (project.speaker(i).modelo.getName.Equals("SH96HO")) Then
                    hay_sh96 = True
                    hay_algo_que_imprimir = True
                End If


                If (project.speaker(i).modelo.getName.Equals("J1")) Then
                    hay_j1 = True
                    hay_algo_que_imprimir = True
                End If


                If (project.speaker(i).modelo.getName.Equals("J2")) Then
                    hay_j2 = True
                    hay_algo_que_imprimir = True
                End If


                If (project.speaker(i).modelo.getName.Equals("J3")) Then
                    hay_j3 = True
                    hay_algo_que_imprimir = True
                End If


                If (project.speaker(i).modelo.getName.Equals("J4")) Then
                    hay_j4 = True
                    hay_algo_que_imprimir = True
                End If


                ' The name matched here has two words; add_J5_SpecialPowerRatingInfo prints only
                ' the second word as its label.
                If (project.speaker(i).modelo.getName.Equals("J5 Caleb")) Then
                    hay_j5 = True
                    hay_algo_que_imprimir = True
                End If

                If (project.speaker(i).modelo.getName.Equals("SH62")) Then
                    hay_sh62 = True
                    hay_algo_que_imprimir = True
                End If

                If (project.speaker(i).modelo.getName.Equals("J6")) Then
                    hay_j6 = True
                    hay_algo_que_imprimir = True
                End If

                If (project.speaker(i).modelo.getName.Equals("SM80F")) Then
                    hay_sm80f = True
                    hay_algo_que_imprimir = True
                End If

                If (project.speaker(i).modelo.getName.Equals("J7")) Then
                    hay_j7 = True
                    hay_algo_que_imprimir = True
                End If


            End If

        Next

        ' NewPage puts the heading and all of the following tables on a page of their own.
        If (hay_algo_que_imprimir) Then
            document.NewPage()
            document.Add(paragraph)
        End If


        '=================
        '|  SH96HO
        '=================
        If (hay_sh96) Then
            ' Tables are written in this fixed sequence, whatever order the speakers appear in
            ' within the project.
            document = add_SH96HO_SpecialPowerRatingInfo(document)
        End If
        If (hay_j1) Then
            document = add_J1_SpecialPowerRatingInfo(document)
        End If
        If (hay_j2) Then
            document = add_J2_SpecialPowerRatingInfo(document)
        End If
        If (hay_j3) Then
            document = add_J3_SpecialPowerRatingInfo(document)
        End If
        If (hay_j4) Then
            document = add_J4_SpecialPowerRatingInfo(document)
        End If
        If (hay_j5) Then
            document = add_J5_SpecialPowerRatingInfo(document)
        End If
        If (hay_sh62) Then
            document = add_SH62_SpecialPowerRatingInfo(document)
        End If
        If (hay_j6) Then
            document = add_J6_SpecialPowerRatingInfo(document)
        End If
        If (hay_sm80f) Then
            document = add_SM80F_SpecialPowerRatingInfo(document)
        End If
        If (hay_j7) Then
            document = add_J7_SpecialPowerRatingInfo(document)
        End If
        Return document
    End Function


    '######################################3
    '## add_SH96HO_SpecialPowerRatingInfo
    '######################################3
    Private Function add_SH96HO_SpecialPowerRatingInfo(ByVal document As Document)

        '''        SH96 HO 
        '''        Section	Power Output	
        '''        LF	2800 Watts 8 Ohms
        '''        HF	500 Watts 8 Ohms

        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)



        ' add a table with 3 columns
        Dim table As New PdfPTable(3)
        ' Cells fill the 3-column table from left to right, so each group of three makes one row:
        ' model label, section name, rating. Rows after the first leave the label cell blank.
        table.AddCell(New Paragraph("SH96 HO", smallFont))
        table.AddCell(New Paragraph("LF Section", smallFont))
        table.AddCell(New Paragraph("2800 Watts 8 Ohms", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("HF Section", smallFont))
        table.AddCell(New Paragraph("500 Watts 8 Ohms", smallFont))

        ' Each model's table is a separate element, followed by a spacer line so that consecutive
        ' tables in this section do not touch.
        document.Add(table)

        document.Add(nl())
        Return document
    End Function
    '######################################3
    '## add_SH62_SpecialPowerRatingInfo
    '######################################3
    Private Function add_SH62_SpecialPowerRatingInfo(ByVal document As Document)

        '''        SH62 HO    	
        '''        LF	8000 Watts 4 Ohms
        '''        HF	3200 Watts 8 Ohms

        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)



        ' add a table with 3 columns
        Dim table As New PdfPTable(3)
        ' Two rows, low and high section, in the same layout as the other two-section tables.
        table.AddCell(New Paragraph("SH62 HO", smallFont))
        table.AddCell(New Paragraph("LF Section", smallFont))
        table.AddCell(New Paragraph("8000 Watts 4 Ohms", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("HF Section", smallFont))
        table.AddCell(New Paragraph("3200 Watts 8 Ohms", smallFont))

        document.Add(table)

        document.Add(nl())
        Return document
    End Function

    '######################################3
    '## J1
    '######################################3
    Public Function add_J1_SpecialPowerRatingInfo(ByVal document As Document)

        '''        J1
        '''        Section	Power Output	
        '''        LF	6 x 4 ohm loads, 2000 watts each
        '''        Mid	6.5 ohms, 1200 watts
        '''        MH	2.7 Ohm, 600 Watts
        '''        HF	3 Ohm, 400 watts


        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)



        ' add a table with 3 columns
        Dim table As New PdfPTable(3)
        ' Four rows of three cells each. Keeping the cell count a multiple of three keeps every
        ' row of the table complete.
        table.AddCell(New Paragraph("J1", smallFont))
        table.AddCell(New Paragraph("LF Section", smallFont))
        table.AddCell(New Paragraph("6 x 4 ohm loads, 2000 watts each", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("Mid Section", smallFont))
        table.AddCell(New Paragraph("6.5 ohms, 1200 watts", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("Mid High Section", smallFont))
        table.AddCell(New Paragraph("2.7 Ohm, 600 Watts", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("High Section", smallFont))
        table.AddCell(New Paragraph("3 Ohm, 400 watts", smallFont))

        document.Add(table)

        document.Add(nl())
        Return document
    End Function
    '######################################3
    '## J2
    '######################################3
    ''''''''''''''''''''''''''''''''''''''''
    '''        J2
    '''        Section	Power Output	
    '''        LF	2 X 3 ohm loads, 3000 Watts each
    '''        Mid	4 Ohms, 1200 Watts
    '''        HF	4 Ohm, 1000 watts
    Public Function add_J2_SpecialPowerRatingInfo(ByVal document As Document)

        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)



        ' add a table with 3 columns
        Dim table As New PdfPTable(3)
        ' Three rows: low, mid and high section.
        table.AddCell(New Paragraph("J2", smallFont))
        table.AddCell(New Paragraph("LF Section", smallFont))
        table.AddCell(New Paragraph("2 X 3 ohm loads, 3000 Watts each", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("Mid Section", smallFont))
        table.AddCell(New Paragraph("4 Ohms, 1200 Watts", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("HF Section", smallFont))
        table.AddCell(New Paragraph("4 Ohm, 1000 watts", smallFont))

        document.Add(table)

        document.Add(nl())
        Return document
    End Function

    ' =================== CALEB J5
    Public Function add_J5_SpecialPowerRatingInfo(ByVal document As Document)

        'J5 Caleb
        'Section	Power Output	
        'LF	6 X 2.7 ohm loads, 6000 Watts each
        'Mid	2 X 4 Ohms, 5000 Watts
        'HF	2 X 4 Ohm, 1600 watts

        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)



        ' add a table with 3 columns
        Dim table As New PdfPTable(3)
        ' The label cell shows only the second word of the model name that
        ' addSpecialPowerRatingInfo matched to choose this table.
        table.AddCell(New Paragraph("Caleb", smallFont))
        table.AddCell(New Paragraph("LF Section", smallFont))
        table.AddCell(New Paragraph("6 X 2.7 ohm loads, 6000 Watts each", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("Mid Section", smallFont))
        table.AddCell(New Paragraph("2 X 4 Ohms, 5000 Watts", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("HF Section", smallFont))
        table.AddCell(New Paragraph("2 X 4 Ohm, 1600 watts", smallFont))

        document.Add(table)

        document.Add(nl())
        Return document
    End Function
    ' =================== J6
    Public Function add_J6_SpecialPowerRatingInfo(ByVal document As Document)

        'J6
        'Section	Power Output	
        'LF	2 x 4 ohm, 5600 Watts
        'Mid	4 Ohms, 3200 Watts
        'HF	4 Ohm, 1600 watts 

        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)



        ' add a table with 3 columns
        Dim table As New PdfPTable(3)
        ' Three rows, in the same layout as the other three-section tables.
        table.AddCell(New Paragraph("J6", smallFont))
        table.AddCell(New Paragraph("LF Section", smallFont))
        table.AddCell(New Paragraph("2 x 4 ohm, 5600 Watts", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("Mid Section", smallFont))
        table.AddCell(New Paragraph("4 Ohms, 3200 Watts", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("HF Section", smallFont))
        table.AddCell(New Paragraph("4 Ohm, 1600 watts", smallFont))

        document.Add(table)

        document.Add(nl())
        Return document
    End Function
    ' =================== SM80F
    Public Function add_SM80F_SpecialPowerRatingInfo(ByVal document As Document)

        'SM80F
        'Section	Power Output	
        'LF	2 ohm, 3400 Watts 
        'Mid/Hi	8 Ohms, 400 Watts

        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)



        ' add a table with 3 columns
        Dim table As New PdfPTable(3)
        ' Two rows only, the second covering a combined mid and high section.
        table.AddCell(New Paragraph("SM80F", smallFont))
        table.AddCell(New Paragraph("LF Section", smallFont))
        table.AddCell(New Paragraph("2 ohm, 3400 Watts", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("Mid/Hi Section", smallFont))
        table.AddCell(New Paragraph("8 Ohms, 400 Watts", smallFont))


        document.Add(table)

        document.Add(nl())
        Return document
    End Function

    ' =================== J7
    Public Function add_J7_SpecialPowerRatingInfo(ByVal document As Document)

        'J7 
        'Section	Power Output	
        'LF	4 ohm, 4000 Watts
        'Mid/Hi	4 Ohms, 2500 Watts 


        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)



        ' add a table with 3 columns
        Dim table As New PdfPTable(3)
        ' Two rows, low section and a combined mid and high section, as in
        ' add_SM80F_SpecialPowerRatingInfo.
        table.AddCell(New Paragraph("J7", smallFont))
        table.AddCell(New Paragraph("LF Section", smallFont))
        table.AddCell(New Paragraph("4 ohm, 4000 Watts", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("Mid/Hi Section", smallFont))
        table.AddCell(New Paragraph("4 Ohms, 2500 Watts", smallFont))


        document.Add(table)

        document.Add(nl())
        Return document
    End Function

    '######################################3
    '## J3
    '######################################3
    Public Function add_J3_SpecialPowerRatingInfo(ByVal document As Document)

        '            J3
        'Section	Power Output	
        'LF	2 X 3 ohm loads, 2100 Watts each
        'Mid	4 Ohms, 2400 Watts
        'HF	4 Ohm, 1200 watts

        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)



        ' add a table with 3 columns
        Dim table As New PdfPTable(3)
        ' Three rows: low, mid and high section.
        table.AddCell(New Paragraph("J3", smallFont))
        table.AddCell(New Paragraph("LF Section", smallFont))
        table.AddCell(New Paragraph("2 X 3 ohm loads, 2100 Watts each", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("Mid Section", smallFont))
        table.AddCell(New Paragraph("4 Ohms, 2400 Watts", smallFont))

        table.AddCell(New Paragraph("", smallFont))
        table.AddCell(New Paragraph("HF Section", smallFont))
        table.AddCell(New Paragraph("4 Ohm, 1200 watts", smallFont))

        document.Add(table)

        document.Add(nl())
        Return document
    End Function
    '######################################3
    '## J4
    '######################################3
    Public Function add_J4_SpecialPowerRatingInfo(ByVal document As Document)

        'J4	
        'Section	Power Output	
        'HF	4 x 4 Ohm, 1500 watts each

        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)



        ' add a table with 3 columns
        Dim table As New PdfPTable(3)
        ' A single row; this table lists only a high section.
        table.AddCell(New Paragraph("J4", smallFont))
        table.AddCell(New Paragraph("HF Section", smallFont))
        table.AddCell(New Paragraph("4 x 4 Ohm, 1500 watts each", smallFont))

        document.Add(table)

        document.Add(nl())
        Return document
    End Function


    '################################
    '## Render del documento pdf
    '###############################
    Private Function addProjectData(ByVal document As Document)

        'Información del proyecto.
        Dim fontNombre As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)

        Dim p As New Paragraph()

        '########################
        '##      Project data
        ' Nombre del proyecto
        ' Numero del proyecto
        ' Client
        ' Address
        ' Created by
        ' Date
        ' Comments
        '########################
        Dim tProjectData As New PdfPTable(1)

        ' A one-column table gives each labelled field its own bordered row, seven in all. An
        ' empty project field still gets its row, showing only the label.
        tProjectData.AddCell(New Paragraph("Project Name : " & project.datos.projectName, fontNombre))
        tProjectData.AddCell(New Paragraph("Project Nº : " & project.datos.projectNumber, fontNombre))
        tProjectData.AddCell(New Paragraph("Client : " & project.datos.projectClient, fontNombre))
        tProjectData.AddCell(New Paragraph("Address : " & project.datos.projectAddress, fontNombre))
        tProjectData.AddCell(New Paragraph("Created by : " & project.datos.projectCreatedBy, fontNombre))

        tProjectData.AddCell(New Paragraph("Date : " & project.datos.projectDate, fontNombre))
        tProjectData.AddCell(New Paragraph("Comments : " & project.datos.projectComments, fontNombre))


        '' MAIN
        document.Add(nl()) 'Linea en blanco
        ' Two spacer lines separate the project table from the title block above it.
        document.Add(nl()) 'Linea en blanco
        document.Add(tProjectData)
        '' LISTA
        document.Add(nl()) 'Linea en blanco
        Return document
    End Function

    ''' <summary>
    ''' Asks for a destination and writes the PDF there; cancelling returns without creating or
    ''' touching any file. The dialog's FileName is the full path passed to _EscribePDF.
    ''' </summary>
    Private Sub manejadorGuardaReport()
        '            Parametros
        '                               Ninguno

        '               Descripciˇn
        'Creador del dialogo de guardar archivos para el reporte

        Dim studio_dialog As New SaveFileDialog
        ' Only files ending in .pdf are listed in the dialog.
        studio_dialog.Filter = "PDF file |*.pdf"
        studio_dialog.Title = "Save a report"
        studio_dialog.FileName = ""
        ' RestoreDirectory puts the process's current directory back after the dialog closes.
        studio_dialog.RestoreDirectory = True


        If studio_dialog.ShowDialog = DialogResult.OK Then
            _EscribePDF(studio_dialog.FileName)
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Returns a new paragraph holding a single space, used throughout as a blank spacer line; each
    ''' call builds a new instance.
    ''' </summary>
    Private Function nl()
        Return New Paragraph(" ")
    End Function
    'iTextSharp.text.Image.GetInstance toma los bytes de la imagen codificada en el formato dado.
    Private Function bytesDeImagen(ByVal imagen As System.Drawing.Image, ByVal formato As Imaging.ImageFormat) As Byte()
        ' Encodes the image in formato into memory and returns the bytes for
        ' iTextSharp.text.Image.GetInstance. PNG is used for the cover image and addLogoJalmeto,
        ' and BMP for the other two logos and for the image pages.
        Dim ms As New MemoryStream()
        imagen.Save(ms, formato)
        Return ms.ToArray()
    End Function
    'Dibuja la leyenda necesaria ?no es esto parte del termino y condiciones de uso?
    Private Function addDisclaimer(ByVal document As Document)

        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, BaseColor.BLACK)



        Dim paragraph As New Paragraph()
        paragraph.Alignment = Element.ALIGN_RIGHT


        ' The text is fixed. It is printed in bold 10 point, left aligned, after one spacer line
        ' added at document level.
        Dim p As New Paragraph("Average Levels are calculated by subtracting 15dB from the peak rating of the speaker.  We have found that a 15dB crest factor is a good average for music content and would better correlate to what you might measure with a simple SPL meter.", smallFont)
        p.Alignment = Element.ALIGN_LEFT


        paragraph.Add(p)
        paragraph.Add(nl())

        document.Add(nl())
        document.Add(paragraph)
        Return document
    End Function

    ''' <summary>
    ''' Writes a spacer line and then the centred 20-point bold report title at the top of the first
    ''' page; the logos added next are positioned absolutely and do not move it.
    ''' </summary>
    Private Function addTitulo(ByVal document As Document)
        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 20, iTextSharp.text.Font.BOLD, BaseColor.BLACK)

        ' add a paragraph with alignment set to right
        Dim paragraph As New Paragraph()
        paragraph.Alignment = Element.ALIGN_RIGHT
        Dim p As New Paragraph("Direct Report", smallFont)
        p.Alignment = Element.ALIGN_CENTER
        paragraph.Add(p)
        paragraph.Add(nl())

        document.Add(nl()) 'Linea en blanco
        document.Add(paragraph)

        Return document
    End Function

    '##############
    '  ADD RESUMEN
    '##############
    Private Function addResumen(ByVal document As Document)

        ' Builds the summary in three parts: a heading paragraph, a five-column table with one row
        ' per model that actually occurs, and a two-column totals table. All the counting happens
        ' first, and the three parts are added to the document only at the end.
        Dim paragraph As New Paragraph()
        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, BaseColor.BLACK)
        '########################################################################################3
        ' NUMERO TOTAL DE SPEAKERS POR MODELO
        '########################################################################################3
        If (modoNuevaPagina) Then
            ' In new-page mode the heading starts a fresh page. Otherwise two spacer lines inside
            ' the heading paragraph separate it from the deployment table.
            document.NewPage()
        Else
            paragraph.Add(nl())
            paragraph.Add(nl())
        End If

        Dim p As New Paragraph("Speakers summary", smallFont)
        p.Alignment = Element.ALIGN_CENTER
        paragraph.Add(p)
        paragraph.Add(nl())

        smallFont = New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)

        ' Five columns: model, power rating, count, weight of one unit and weight of all units of
        ' that model.
        Dim table As New PdfPTable(5)
        Dim maximoNumeroDeModelosSpk As Integer = Models.numero_de_modelos_speaker
        Dim cuanticos_por_modelo() As Integer
        ' Indexed by position in the model list, 1 to numero_de_modelos_speaker, matching
        ' Models.speakerModel; slot 0 exists but is never printed.
        ReDim cuanticos_por_modelo(0 To maximoNumeroDeModelosSpk)
        Dim total_de_spk As Integer = 0
        Dim total_weight As Integer = 0

        '########################################################################################3
        ' LISTADO DE TODOS LOS MODELOS QUE APARECEN EN EL SISTEMA +  SUMA DE TODOS SUS CUANTICOS
        '########################################################################################3

        '########################################################################################3
        '   Lista las columnas del resumen paso 1
        '       Model
        '       Power rating
        '       Count
        ' Individual weight
        '########################################################################################3
        table.AddCell(New Paragraph("Model", smallFont))
        table.AddCell(New Paragraph("Power Rating", smallFont))
        table.AddCell(New Paragraph("Count", smallFont))
        table.AddCell(New Paragraph("Indiv Weight", smallFont))
        table.AddCell(New Paragraph("Total Weight", smallFont))

        Dim modelo As Integer
        ' For each visible speaker, every list entry whose name equals the speaker's model name
        ' triggers one round of the additions below.
        For spk As Integer = 1 To project.numeroDeSpeakers

            If (project.speaker(spk).isOn() And project.layer(project.speaker(spk).getLayer).isOn()) Then
                'Recorre la lista de modelos
                'Si la lista antes menciona el modelo, anade al resumen
                For indice_de_la_lista_de_modelos As Integer = 1 To maximoNumeroDeModelosSpk

                    ' A cluster model's units are counted in the slots of the single models it is
                    ' made of, not in the cluster entry's own slot.
                    If (project.speaker(spk).modelo.getName = Models.speakerModel(indice_de_la_lista_de_modelos).getName) Then 'Se esta tratando un speaker


                        'Suma
                        If (project.speaker(spk).modelo.getTipoCluster = Model.CLUSTER_NO) Then
                            ' A plain model adds one to its own slot and one to the total.
                            cuanticos_por_modelo(indice_de_la_lista_de_modelos) += 1
                            total_de_spk += 1
                        ElseIf (project.speaker(spk).modelo.getTipoCluster = Model.CLUSTER_2) Then
                            Dim sh50 As Model
                            Dim numeroModeloSH50 As Integer
                            ' A two-box cluster looks up its base model through
                            ' nombreModeloBaseDeCluster and adds two to that model's slot, found
                            ' by numeroDeListaEnDirect, and two to total_de_spk.
                            ' numeroDeListaEnDirect must lie between 0 and
                            ' numero_de_modelos_speaker for the array access to succeed.
                            sh50 = Models.getModelByName(project.speaker(spk).modelo.nombreModeloBaseDeCluster)
                            numeroModeloSH50 = sh50.numeroDeListaEnDirect
                            cuanticos_por_modelo(numeroModeloSH50) += 1
                            cuanticos_por_modelo(numeroModeloSH50) += 1
                            total_de_spk += 1
                            total_de_spk += 1
                        ElseIf (project.speaker(spk).modelo.getTipoCluster = Model.CLUSTER_3) Then
                            Dim sh50 As Model
                            Dim numeroModeloSH50 As Integer
                            ' Three-box version: a project with one such cluster plus two plain
                            ' speakers of its base model shows a count of 5 for that model.
                            sh50 = Models.getModelByName(project.speaker(spk).modelo.nombreModeloBaseDeCluster)
                            numeroModeloSH50 = sh50.numeroDeListaEnDirect

                            cuanticos_por_modelo(numeroModeloSH50) += 1
                            cuanticos_por_modelo(numeroModeloSH50) += 1
                            cuanticos_por_modelo(numeroModeloSH50) += 1
                            total_de_spk += 1
                            total_de_spk += 1
                            total_de_spk += 1
                        ElseIf (project.speaker(spk).modelo.getTipoCluster = Model.CLUSTER_SHDFA) Then
                            Dim sh50 As Model
                            Dim numeroModeloSH50 As Integer
                            ' This cluster type does not use nombreModeloBaseDeCluster. It always
                            ' adds one unit to the model named SH50 and one to the model named SH
                            ' DFA, so two go into the total.
                            sh50 = Models.getModelByName("SH50")
                            numeroModeloSH50 = sh50.numeroDeListaEnDirect
                            cuanticos_por_modelo(numeroModeloSH50) += 1

                            Dim shDFA As Model
                            Dim numeroModeloshDFA As Integer
                            shDFA = Models.getModelByName("SH DFA")
                            numeroModeloshDFA = shDFA.numeroDeListaEnDirect

                            cuanticos_por_modelo(numeroModeloshDFA) += 1 ' SH DFA
                            total_de_spk += 1 'SH DFA
                            total_de_spk += 1
                        ElseIf (project.speaker(spk).modelo.getTipoCluster = Model.CLUSTER_SHDFA2) Then
                            Dim sh50 As Model
                            Dim numeroModeloSH50 As Integer
                            ' Twice the previous case: two units of each fixed model, four in the
                            ' total.
                            sh50 = Models.getModelByName("SH50")
                            numeroModeloSH50 = sh50.numeroDeListaEnDirect
                            cuanticos_por_modelo(numeroModeloSH50) += 1

                            cuanticos_por_modelo(numeroModeloSH50) += 1

                            Dim shDFA As Model
                            Dim numeroModeloshDFA As Integer
                            shDFA = Models.getModelByName("SH DFA")
                            numeroModeloshDFA = shDFA.numeroDeListaEnDirect

                            cuanticos_por_modelo(numeroModeloshDFA) += 1 ' SH DFA
                            cuanticos_por_modelo(numeroModeloshDFA) += 1 ' SH DFA

                            total_de_spk += 1
                            total_de_spk += 1
                            total_de_spk += 1
                            total_de_spk += 1
                        ElseIf (project.speaker(spk).modelo.getTipoCluster = Model.CLUSTER_SHDFA3) Then
                            Dim sh50 As Model
                            Dim numeroModeloSH50 As Integer
                            ' Three units of each fixed model, six in the total. Both fixed names
                            ' must exist in Models for these lookups to return a model.
                            sh50 = Models.getModelByName("SH50")
                            numeroModeloSH50 = sh50.numeroDeListaEnDirect
                            cuanticos_por_modelo(numeroModeloSH50) += 1

                            cuanticos_por_modelo(numeroModeloSH50) += 1

                            cuanticos_por_modelo(numeroModeloSH50) += 1

                            Dim shDFA As Model
                            Dim numeroModeloshDFA As Integer
                            shDFA = Models.getModelByName("SH DFA")
                            numeroModeloshDFA = shDFA.numeroDeListaEnDirect

                            cuanticos_por_modelo(numeroModeloshDFA) += 1 ' SH DFA
                            cuanticos_por_modelo(numeroModeloshDFA) += 1 ' SH DFA
                            cuanticos_por_modelo(numeroModeloshDFA) += 1 ' SH DFA

                            total_de_spk += 1
                            total_de_spk += 1
                            total_de_spk += 1
                            total_de_spk += 1
                            total_de_spk += 1
                            total_de_spk += 1
                        End If

                    End If
                Next

            End If

            'Hay Clusteres? dependiendo de si son de 2, 3, o 4, los cuanticos por modelo se incrementan en 2, 3 o 4

        Next

        Dim UnidadDePeso As String = ""
        ' Index 0 of jComboUnidadPeso selects pounds, and any other selection selects kilograms,
        ' both for the text shown in the columns and for the conversion below.
        If (jComboUnidadPeso.SelectedIndex = 0) Then
            UnidadDePeso = " lbs"
        Else
            UnidadDePeso = " kg"
        End If
        '########################################################################################3
        '   Una vez hecho el recorrido anterior ya tenemos los cuanticos de cada modelo
        ' hay que eliminar los que nunca han aparecido
        '########################################################################################3

        For indice_de_la_lista_de_modelos As Integer = 1 To maximoNumeroDeModelosSpk
            ' de esta forma solo imprimo lo que tengo que imprimir


            If (cuanticos_por_modelo(indice_de_la_lista_de_modelos) <> 0) Then 'Si se ha encontrado el modelo. 

                ' Only models with a non-zero count get a row, and rows follow model-list order,
                ' not the order in which the speakers were found.
                table.AddCell(New Paragraph(Models.speakerModel(indice_de_la_lista_de_modelos).getName, smallFont)) 'Model
                Dim PowerRating As Double = Math.Round(Models.speakerModel(indice_de_la_lista_de_modelos).getPowerRating)
                Dim PR As String

                'Si el power rating es cero,  no esta en la base de datos, con lo cual, hay que poner asterisco
                If (PowerRating = 0) Then
                    ' A rounded power rating of 0 is shown as an asterisk instead of "0 w".
                    ' Math.Round rounds halves to even, so ratings of 0.5 or less also end up
                    ' here.
                    PR = "*"
                Else
                    PR = PowerRating & " w"
                End If

                table.AddCell(New Paragraph(PR, smallFont)) 'Power Rating
                ' The Integer count is converted to text implicitly when the Paragraph is built.
                table.AddCell(New Paragraph(cuanticos_por_modelo(indice_de_la_lista_de_modelos), smallFont)) 'Count

                Dim valor_entero_peso As Integer
                If (jComboUnidadPeso.SelectedIndex = 0) Then
                    ' Weights are stored in kilograms and divided by Constantes.factorLibrasKg for
                    ' pounds. The per-unit value is rounded to a whole number before multiplying,
                    ' so three units of 12.6 kg show 13 kg each and 39 kg in total, not 37.8.
                    valor_entero_peso = Math.Round(Models.speakerModel(indice_de_la_lista_de_modelos).getPesoKg / Constantes.factorLibrasKg)
                Else
                    valor_entero_peso = Math.Round(Models.speakerModel(indice_de_la_lista_de_modelos).getPesoKg)
                End If


                table.AddCell(New Paragraph(valor_entero_peso & UnidadDePeso, smallFont)) 'peso individual
                table.AddCell(New Paragraph(cuanticos_por_modelo(indice_de_la_lista_de_modelos) * valor_entero_peso & UnidadDePeso, smallFont)) 'peso total

                ' total_weight sums the rounded row totals, so it equals the sum of the Total
                ' Weight column.
                total_weight += (cuanticos_por_modelo(indice_de_la_lista_de_modelos) * valor_entero_peso)
            End If

        Next


        '########################################################################################3
        '   Tabla de pesos
        '########################################################################################3

        Dim tableStep2 As New PdfPTable(2) 'Dos columnas
        tableStep2.AddCell(New Paragraph("Total number of speakers", smallFont))
        tableStep2.AddCell(New Paragraph("Total Weight", smallFont))
        ' Each branch above raises total_de_spk by exactly as much as it raises the counts, so
        ' this matches the sum of the Count column as long as no numeroDeListaEnDirect is 0.
        tableStep2.AddCell(New Paragraph(total_de_spk, smallFont))

        tableStep2.AddCell(New Paragraph(total_weight & UnidadDePeso, smallFont))

        ' TERMINA EL RESUMEN=========================================================================
        document.Add(paragraph)
        ' Heading, model table, spacer and totals table are added in that order, after all
        ' counting is finished.
        document.Add(table)
        document.Add(nl())
        document.Add(tableStep2)
        document.Add(nl())

        Return document
    End Function
    '##############
    ' AddTablaLocations
    '################################
    Private Function addTablaLocations(ByVal document As Document)
        ' The deployment table always begins on a new page, leaving the first page for the title,
        ' logos, main image and project data.
        document.NewPage()

        ' Nine columns: number, X, Y and Z, the model spanning two columns, then the horizontal,
        ' inclination and spin angles (1 + 1 + 1 + 1 + 2 + 1 + 1 + 1).
        Dim table As New PdfPTable(9)
        '########################################################################################3
        ' SPEAKER DEPLOYMENT TABLE, UBICACIONES DE LOS SPEAKERS
        '########################################################################################3

        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, BaseColor.BLACK)

        ' add a paragraph with alignment set to right
        Dim p_table_locations As New Paragraph()
        Dim p As New Paragraph("Speaker deployment table", smallFont)
        p.Alignment = Element.ALIGN_CENTER
        p_table_locations.Add(p)

        p_table_locations.Add(nl())

        smallFont = New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, BaseColor.BLACK)


        Dim s, h, x, y, z, m, r, i As String

        h = "Spk Nº"
        x = ""
        ' A unidad_de_medida of 1 labels the coordinate columns in metres and any other value in
        ' feet; the same value divides the coordinates in each row.
        If (Config.unidad_de_medida = 1) Then
            x = "X(m)"
        Else
            x = "X(ft)"
        End If

        y = ""
        If (Config.unidad_de_medida = 1) Then
            y = "Y(m)"
        Else
            y = "Y(ft)"
        End If

        z = ""
        If (Config.unidad_de_medida = 1) Then
            z = "Z(m)"
        Else
            z = "Z(ft)"
        End If

        m = "Model"

        '=================================
        '|   Linea de cabecera
        '=================================

        Dim cell As New PdfPCell(New Phrase(h, smallFont))
        ' One PdfPCell object is reused: its phrase and column span are changed before each
        ' AddCell, and HorizontalAlignment 1 centres the text in every cell.
        cell.HorizontalAlignment = 1
        cell.Colspan = 1
        table.AddCell(cell)
        cell.Phrase = New Phrase(x, smallFont)
        cell.Colspan = 1
        table.AddCell(cell)

        cell.Phrase = New Phrase(y, smallFont)
        cell.Colspan = 1
        table.AddCell(cell)
        cell.Phrase = New Phrase(z, smallFont)
        cell.Colspan = 1
        table.AddCell(cell)

        cell.Phrase = New Phrase(m, smallFont)
        ' The model header spans two columns, matching the model cell of each speaker row.
        cell.Colspan = 2
        table.AddCell(cell)
        r = "Horiz"

        cell.Phrase = New Phrase(r, smallFont)
        cell.Colspan = 1
        table.AddCell(cell)


        i = "Incl"

        cell.Phrase = New Phrase(i, smallFont)
        cell.Colspan = 1
        table.AddCell(cell)


        Dim spin As String
        spin = "Spin"


        cell.Phrase = New Phrase(spin, smallFont)
        cell.Colspan = 1
        table.AddCell(cell)

        ' The header cells use bold; the speaker rows switch to a normal 10-point font.
        smallFont = New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
        '==========================================
        '========   DESPUES DE LAS CABECERAS  =====
        '=========================================

        'Escribir para cada speaker

        cell.HorizontalAlignment = 1
        Dim spkno As String 'Speaker number

        Dim xs As String
        Dim ys As String
        Dim zs As String
        Dim modelos As String
        Dim horizontal As String
        Dim vertical As String
        Dim spinangle As String

        ' Adds one row per visible speaker, in project order. The header row is printed even if no
        ' speaker is visible.
        For spk As Integer = 1 To project.numeroDeSpeakers
            If (project.speaker(spk).isOn() And project.layer(project.speaker(spk).getLayer).isOn()) Then
                ' The number is the speaker's project index, so hidden speakers leave gaps: with
                ' speakers 1 and 3 visible and 2 hidden, the rows read 1 and 3.
                spkno = spk
                ' Divides by unidad_de_medida and rounds to one decimal: a location of 12.34 with
                ' unit 1 gives 123.4, rounded to 123, then divided back to 12.3. The Double
                ' becomes text when it is assigned to the String.
                xs = Math.Round(project.speaker(spk).forma.getUbicacionX / Config.unidad_de_medida * 10) / 10
                ys = Math.Round(project.speaker(spk).forma.getUbicacionY / Config.unidad_de_medida * 10) / 10
                zs = Math.Round(project.speaker(spk).forma.getUbicacionZ / Config.unidad_de_medida * 10) / 10
                modelos = project.speaker(spk).getModel.getName
                ' Angles are rounded to whole numbers. Rotation about z fills the Horiz column,
                ' rotation about y the Incl column and rotation about x the Spin column.
                horizontal = Math.Round(project.speaker(spk).forma.getRotacion_z)
                vertical = Math.Round(project.speaker(spk).forma.getRotacion_y)
                spinangle = Math.Round(project.speaker(spk).forma.getRotacion_x)

                cell.Phrase = New Phrase(spkno, smallFont)
                cell.Colspan = 1
                table.AddCell(cell)
                cell.Phrase = New Phrase(xs, smallFont)
                cell.Colspan = 1
                table.AddCell(cell)
                cell.Phrase = New Phrase(ys, smallFont)
                cell.Colspan = 1
                table.AddCell(cell)
                cell.Phrase = New Phrase(zs, smallFont)
                cell.Colspan = 1
                table.AddCell(cell)

                ' The model name fills the two-column cell, so each row has nine columns like the
                ' header.
                cell.Phrase = New Phrase(modelos, smallFont)
                cell.Colspan = 2
                table.AddCell(cell)

                cell.Phrase = New Phrase(horizontal, smallFont)
                cell.Colspan = 1
                table.AddCell(cell)

                cell.Phrase = New Phrase(vertical, smallFont)
                cell.Colspan = 1
                table.AddCell(cell)

                cell.Phrase = New Phrase(spinangle, smallFont)
                cell.Colspan = 1
                table.AddCell(cell)
            End If
        Next

        document.Add(p_table_locations)

        document.Add(table)

        Return document
    End Function
    '##############
    ' AddImagenes
    '################################
    Private Function addImagenes(ByVal document As Document)

        Dim newHeight As Integer

        ' create some fonts
        Dim smallFont As New Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, BaseColor.BLACK)
        ' create some fonts
        Dim regularFont As New Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)


        ' add a paragraph with alignment set to right
        Dim paragraph As New Paragraph()
        ' The same heading paragraph object is added at the top of every image page.
        Dim p As New Paragraph("Images", smallFont)
        p.Alignment = Element.ALIGN_CENTER
        paragraph.Add(p)
        paragraph.Add(nl())

        Dim pcomentario As New Paragraph("", regularFont)
        pcomentario.Alignment = Element.ALIGN_CENTER

        Dim bm = New Bitmap(100, 100)
        Dim img As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(bytesDeImagen(bm, System.Drawing.Imaging.ImageFormat.Bmp))


        'Añadir imagenes

        'Cada pagina lleva hasta dos imagenes
        If (datosReporte.numeroDeImagenes = 0) Then
        Else
            ' Images are 1-based. The loop body handles two images: after the first it advances i
            ' itself for the second, and Next advances it again, so pages hold images 1 and 2,
            ' then 3 and 4, and so on. With three images the second page holds only image 3, and
            ' the loop ends at the check below.
            For i As Integer = 1 To datosReporte.numeroDeImagenes

                '################################=========================================################################################
                '                                   PRIMERA IMAGEN DE LA PAGINA
                '################################=========================================================================================

                document.NewPage()
                document.Add(paragraph)


                ' Encoded as BMP before iTextSharp reads it; the width and height used below come
                ' from the encoded image.
                img = iTextSharp.text.Image.GetInstance(bytesDeImagen(datosReporte.imagen(i), System.Drawing.Imaging.ImageFormat.Bmp))


                ' Upper slot, with the lower-left corner at (100, 460). A 4:3 picture scales to
                ' 400 x 300 and so reaches y = 760, near the top of the page.
                img.SetAbsolutePosition(100, 460)

                Dim maxWidth As Integer = 400
                ' Same 400-point-wide scaling with the aspect ratio kept as in addImagenPrincipal.
                newHeight = (img.Height * maxWidth) / img.Width
                img.ScaleAbsolute(maxWidth, newHeight)


                document.Add(img)


                '########################################################
                'Rellena con espacios en blanco hasta colocar la imagen
                'en el tercer cuadrante
                '########################################################

                pcomentario = New Paragraph(datosReporte.comentario(i), regularFont)
                pcomentario.Alignment = Element.ALIGN_CENTER

                ' The image is absolutely positioned and takes no space in the text flow, so 14
                ' spacer lines move the centred comment down to sit below the upper image.
                For j As Integer = 1 To 14
                    document.Add(nl())
                Next

                document.Add(pcomentario)

                '################################=========================================================================================
                '                                   SEGUNDA   IMAGEN DE LA PAGINA
                '################################=========================================================================================

                If (i >= datosReporte.numeroDeImagenes) Then
                    ' Stops after an odd last image, leaving the lower half of that page empty.
                    Exit For
                Else
                    i += 1
                End If

                img = iTextSharp.text.Image.GetInstance(bytesDeImagen(datosReporte.imagen(i), System.Drawing.Imaging.ImageFormat.Bmp))

                ' Lower slot, with the lower-left corner at (100, 105); a 400 x 300 picture spans
                ' up to y = 405, below the upper slot's 460.
                img.SetAbsolutePosition(100, 105)
                maxWidth = 400
                newHeight = (img.Height * maxWidth) / img.Width
                img.ScaleAbsolute(maxWidth, newHeight)
                document.Add(img)


                pcomentario = New Paragraph(datosReporte.comentario(i), regularFont)
                pcomentario.Alignment = Element.ALIGN_CENTER

                ' 19 more spacer lines carry the text flow past the lower image, so that its
                ' comment lands beneath it.
                For j As Integer = 1 To 19
                    document.Add(nl())
                Next

                document.Add(pcomentario)
            Next
        End If
        Return document
    End Function

#End Region

#Region "Manejadores"
    ''' <summary>
    ''' Runs the save dialog and PDF writing, then closes the form whether the user saved or
    ''' cancelled.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        manejadorGuardaReport()

        Close()
    End Sub

    Private Sub GuardaPDF_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GuardaPDF.FileOk

    End Sub

    ''' <summary>
    ''' Stores the comment on every key release under the image number shown in jNumeroDeImagen, so
    ''' the stored text always matches the box. With no images the box is emptied instead, since
    ''' there is no image to attach the text to.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jComentario.KeyUp
        If (datosReporte.numeroDeImagenes > 0) Then
            Dim numeroDeImagen As Integer = jNumeroDeImagen.Value
            datosReporte.recibeComentario(numeroDeImagen, jComentario.Text)
        Else
            jComentario.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' actualizaImagesForReport may set jNumeroDeImagen.Value to clamp it, which raises this
    ''' handler again with the clamped number. With no images the value is pinned to 0.
    ''' </summary>
    Private Sub jNumeroDeImagen_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jNumeroDeImagen.ValueChanged
        Call actualizaImagesForReport()
        If (datosReporte.numeroDeImagenes = 0) Then jNumeroDeImagen.Value = 0
    End Sub

    ''' <summary>
    ''' Shows the image and comment for the selected number and keeps jCheckPrincipal in step with
    ''' it. With no images it changes nothing.
    ''' </summary>
    Public Sub actualizaImagesForReport()
        If (datosReporte.numeroDeImagenes = 0) Then
        Else
            jCheckPrincipal.Enabled = True
            Dim numdeimage As Integer = jNumeroDeImagen.Value
            ' Only a number from 1 to the image count is displayed; the branches below correct any
            ' other value instead of showing it.
            If (numdeimage > 0 And numdeimage <= datosReporte.numeroDeImagenes) Then
                PictureBox1.Image = datosReporte.imagen(numdeimage)
                jComentario.Text = datosReporte.comentario(numdeimage)
                ' controles_deshabilitados is raised around the programmatic Checked change, so
                ' jCheckPrincipal_CheckedChanged ignores it and does not overwrite
                ' numeroDeImagenPrincipal.
                Config.controles_deshabilitados = True
                If (numdeimage = datosReporte.numeroDeImagenPrincipal) Then
                    jCheckPrincipal.Checked = True
                Else
                    jCheckPrincipal.Checked = False
                End If
                Config.controles_deshabilitados = False
            ElseIf (numdeimage = 0) Then
                ' 0 becomes 1; the assignment re-enters through ValueChanged, which then shows
                ' image 1.
                jNumeroDeImagen.Value = 1
            ElseIf (numdeimage > datosReporte.numeroDeImagenes) Then
                ' A number above the count becomes the count; for example, selector 5 with 3
                ' images shows image 3 after the re-entry.
                jNumeroDeImagen.Value = datosReporte.numeroDeImagenes
            End If
        End If
    End Sub

    Private Sub jCheckPrincipal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCheckPrincipal.CheckedChanged
        ' Returns at once for changes made by actualizaImagesForReport, so only a user click
        ' changes the principal image.
        If (Config.controles_deshabilitados = True) Then Exit Sub
        If (jCheckPrincipal.Checked = True) Then
            Dim numdeimage As Integer = jNumeroDeImagen.Value
            ' Only one principal image is kept: checking the box on another image replaces the
            ' stored number, and addImagenPrincipal puts that image on the cover page.
            datosReporte.numeroDeImagenPrincipal = numdeimage
        Else
            ' 0 means no principal image, so the cover page will have no picture.
            datosReporte.numeroDeImagenPrincipal = 0
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a contractor logo file, stores it in datosReporte, saves its path as a
    ''' preference so that inicializar can reload it later, and refreshes the preview.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim open_image As New OpenFileDialog
        open_image.RestoreDirectory = True
        open_image.Filter = "Contractor logoImage Files (*.bmp, *.jpg, *.gif, *.png)|*.bmp;*.jpg;*.gif;*.png"
        open_image.FilterIndex = 0
        open_image.Title = "Contractor logo"
        open_image.RestoreDirectory = True
        open_image.FileName = ""

        If open_image.ShowDialog = DialogResult.OK Then

            Dim path As String = open_image.FileName
            'Create a bitmap
            Dim tempBMP As New Bitmap(100, 100)


            ' FromFile reads the chosen file into a bitmap and throws if the file is not a
            ' readable image.
            tempBMP = Bitmap.FromFile(open_image.FileName)

            'Transforma la imagen para que no sea mayor que el maximo permitido, 64 x 64
            Dim resized = New Bitmap(tempBMP, New Size(64, 64))


            ' datosReporte keeps this bitmap for addLogoContractor, which fits it into a 100 x 100
            ' box when the PDF is written.
            datosReporte.recibeLogoContractor(tempBMP)

            ' The path is saved so that a later inicializar finds the file and loads it again.
            Config.setContractorLogoPath(path)
            Config.guardarPreferencias()
            muestraContractorLogo()

        End If
    End Sub

    ''' <summary>
    ''' Shows a preview of datosReporte.logoContractor in jContractorLogo, scaled to fit 300 x 200
    ''' pixels without distortion. It does nothing when the configured path is empty, and otherwise
    ''' needs logoContractor to hold a bitmap.
    ''' </summary>
    Sub muestraContractorLogo()
        If (Config.pathDeContractorLogo.Equals("")) Then
        Else

            'calculas un factor de reduccion. 
            Dim tempBMP As New Bitmap(100, 100)
            tempBMP = datosReporte.logoContractor

            Dim width As Double = tempBMP.Width
            Dim height As Double = tempBMP.Height
            Dim percentage As Double = 0.0
            Dim imagenMauxHeight As Double = 0.0
            Dim imagenMauxWidth As Double = 0.0

            Dim maxWidth As Double = 300
            Dim maxHeight As Double = 200

            Dim imagenMaux As Bitmap

            ' Scales first to 200 high and then, if the result is wider than 300, by a second
            ' factor. A 600 x 300 logo gives 400 x 200, then factor 0.75, so the preview is 300 x
            ' 150.
            percentage = maxHeight / height
            imagenMauxHeight = percentage * height
            imagenMauxWidth = width * percentage

            'Como el ancho maximo son 300, si sobrepasa ese limite (por ser rectangular, creemos otra reduccion)
            If (imagenMauxWidth > maxWidth) Then
                percentage = maxWidth / imagenMauxWidth
                imagenMauxHeight = percentage * imagenMauxHeight
                imagenMauxWidth = maxWidth
            End If

            'Ahora redimensiona el logoContractor a su tamano mas apropiado.
            imagenMaux = New Bitmap(
            CType(datosReporte.logoContractor, System.Drawing.Image),
            New System.Drawing.Size(imagenMauxWidth, imagenMauxHeight))

            ' The preview is a new resized Bitmap; the stored logo keeps its own size for the PDF.
            jContractorLogo.Image = imagenMaux
        End If
    End Sub

    Private Sub ReportGenerator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Removes the contractor logo: clears and saves the path preference, drops the bitmap from
    ''' datosReporte and empties the preview.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Borrar logo, resetear propiedades, borrar el cuadro de imagen y actualizar perferencias
        Config.setContractorLogoPath("")
        Config.guardarPreferencias()
        datosReporte.logoContractor = Nothing
        datosReporte.existeLogoContractor = False
        ' The path is cleared before this call, so muestraContractorLogo takes its empty-path
        ' branch and never reads the logoContractor that was just set to Nothing.
        muestraContractorLogo()
        ' The preview is cleared here because muestraContractorLogo leaves it untouched when the
        ' path is empty.
        jContractorLogo.Image = Nothing

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        borrarImagenActual()
    End Sub

    ''' <summary>
    ''' Removes the image currently selected in jNumeroDeImagen from datosReporte, then refreshes
    ''' the form. If the deleted image was the last one, the refresh lowers the selector to the new
    ''' count.
    ''' </summary>
    Private Sub borrarImagenActual()
        Dim numeroDeImagen As Integer = jNumeroDeImagen.Value
        Call datosReporte.borraImagen(numeroDeImagen)
        Call actualizaImagesForReport()

    End Sub
#End Region

End Class
