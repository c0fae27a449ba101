' Builds an HTML help page for one body measurement, made of a heading, a text row and an optional
' scaled photo, and writes it to the file named by gsMeasHelpHTML. Both generator subs run the
' same steps in order: clear the shared sBodyText buffer, add the head and open the table, add the
' item, close the table and document, then overwrite the output file. The item subs choose an
' image folder from udtGlobal.ProgramFlag and the text from an index: giMeasIndex for standard
' measurements, or the iMeas argument for optional ones. PlaceMeasureImageBelow appends straight
' to the module buffer rather than to a parameter.
Imports System.Drawing
Imports System.IO

Module modMeasureHelp
    ''' <summary>
    ''' The HTML page being built. Each generator clears it first, and PlaceMeasureImageBelow
    ''' appends to it directly.
    ''' </summary>
    Private sBodyText As String
    ''' <summary>
    ''' Relative CSS path handed to the head builder for every page this module writes.
    ''' </summary>
    Private ReadOnly sCSSFile As String = "css\measure_help.css" ' location of CSS file 

    ''' <summary>
    ''' Writes the help page for the standard measurement selected in giMeasIndex, replacing any
    ''' page written earlier.
    ''' </summary>
    Friend Sub GenerateMeasuresHelpHTML()

        'Initialize string that will build the help file
        sBodyText = String.Empty
        ' The global step counter is reset to zero for each new page, just as in the optional
        ' generator.
        giGlossaryStepCounter = 0

        'Create HTML head
        InsertHTMLHeadHTML("", sCSSFile, sBodyText)

        'Insert Table Headings
        InsertTableHeadingHTML("", "", "2", sBodyText)
        ' When gbShowAllMeasuresEntries is True, no item is inserted, so the file holds only the
        ' head and an empty table.
        If gbShowAllMeasuresEntries = False Then

            ' The module field is passed ByRef, so the parameter and the field are the same
            ' storage. Text added by the item sub and the image row added by
            ' PlaceMeasureImageBelow therefore end up in one buffer, in order.
            GetMeasureItem(sBodyText)

        End If

        'End the last table
        EndHTMLTableHTML(sBodyText)
        'Close the html 
        EndHTMLDoc(sBodyText)

        'Output the string to HTML file
        Using sw As StreamWriter = New StreamWriter(gsMeasHelpHTML, False)

            ' The writer was opened with append set to False, so the previous page is replaced
            ' rather than extended.
            sw.WriteLine(sBodyText)
        End Using


    End Sub

    ''' <summary>
    ''' Appends a heading and a description row for giMeasIndex, then an image row if a photo path
    ''' was chosen. The caller must pass the module's sBodyText, because the image row always goes
    ''' to that field.
    ''' </summary>
    Friend Sub GetMeasureItem(ByRef sBodyText As String)
        Dim sGender As String
        ' ProgramFlag 2 selects the Children folder, 3 selects Men, and every other value falls
        ' back to Women.
        Select Case udtGlobal.ProgramFlag
            Case 2
                sGender = "Children"
            Case 3
                sGender = "Men"
            Case Else
                sGender = "Women"
        End Select

        Dim sImage As String = ""
        ' For example, if gsSystemPath is "C:\App" and ProgramFlag is 3, this gives
        ' "C:\App\Help\Images\MeasHelp\Men\".
        Dim sImagePath As String = gsSystemPath & "\Help\Images\MeasHelp\" & sGender & "\"
        'Set text and photo based on index selected on main form
        Select Case giMeasIndex
            Case 1
                sImage = sImagePath & "Chest.png"
                InsertHelpH1("Chest Circumference", sBodyText)
                InsertHelpRow("The Chest measurement is taken around the chest, crossing the bust points, and PARALLEL to the floor.", sBodyText)

            Case 2
                InsertHelpH1("Center Back Length", sBodyText)
                sImage = sImagePath & "Cb.png"
                InsertHelpRow("With the waistline be marked PARALLEL to the floor, measure Center Back Length from the protruding bone at the back of the neck to the waistline.  The Center Back Length should be approximately 1.5 longer than the Center Front Length.", sBodyText)

            Case 3
                InsertHelpH1("Back Shoulder Width", sBodyText)
                sImage = sImagePath & "BWidth.png"
                InsertHelpRow("The Back Shoulder Width measurement taken from shoulder point to shoulder point across the back of the body.   The Back Shoulder Width should be about .5 inches to 2 inches longer than the Front Shoulder Width.", sBodyText)

            Case 4
                sImage = sImagePath & "Neck.png"
                InsertHelpH1("Neck Circumference", sBodyText)
                InsertHelpRow("The Neck Circumference measurement taken around the neck.  This measurement will be approximately 13 inches for the average woman.  This measurement is taken high around the middle of the neck.", sBodyText)

            Case 5
                sImage = sImagePath & "Waist.png"
                InsertHelpH1("Natural Waist Circumference", sBodyText)
                InsertHelpRow("The Waist Circumference measurement taken around the natural waist and PARALLEL to the floor.", sBodyText)

            Case 6
                sImage = sImagePath & "Hip.png"
                InsertHelpH1("Hip Circumference", sBodyText)
                InsertHelpRow("The Hip Circumference measurement taken around the hip at its fullest point and PARALLEL to the floor.  If the circumference around the thighs is larger than around the hip, use the larger measurement.", sBodyText)

            Case 7
                sImage = sImagePath & "CrotchLength.png"
                InsertHelpH1("Crotch Length", sBodyText)
                InsertHelpRow("The Crotch Length is measured from the center front at waist through the legs to the center back at waist.", sBodyText)

            Case 8
                sImage = sImagePath & "Bicep.png"
                InsertHelpH1("Bicep Circumference", sBodyText)
                InsertHelpRow("The Bicep Circumference measurement is taken around the fullest part of the upper arm with the arm bent slightly.", sBodyText)

            Case 9
                sImage = sImagePath & "Height.png"
                InsertHelpH1("Height", sBodyText)
                InsertHelpRow("The Height is measured from the top of the head to the bottom of the feet without shoes.", sBodyText)

            Case 10
                sImage = sImagePath & "Weight.png"
                InsertHelpH1("Weight", sBodyText)
                InsertHelpRow("Enter Weight here for information purposes only.  Weight does not affect how patterns draft.", sBodyText)

            Case 100
                sImage = sImagePath & "BraSize.png"
                InsertHelpH1("Bra Cup Size", sBodyText)
                InsertHelpRow("Retail Bra Cup Size is used to calculate the size of the side bust dart and adjustments needed to allow for the size of the breasts.", sBodyText)

            Case 11
                sImage = sImagePath & "SeatedFigure.png"
                InsertHelpH1("Seated Figure", sBodyText)
                InsertHelpRow("Check the Seated Figure option to provide pattern adaptations for individuals in wheel chairs or with mobility issues.  See the article on Adaptive Clothing Patterns on the Help Screen Articles tab.", sBodyText)


        End Select
        ' The image row is appended last so that it appears below the heading and text of the
        ' chosen item.
        If sImage <> String.Empty Then PlaceMeasureImageBelow(sImage)
    End Sub

    ''' <summary>
    ''' Same build-and-write steps as GenerateMeasuresHelpHTML, except that the item is always
    ''' inserted and its index comes from the iMeas argument instead of a global.
    ''' </summary>
    Friend Sub GenerateOptionalMeasuresHelpHTML(iMeas As Integer)

        ' Although the name suggests an integer, this is a string because the table-heading helper
        ' takes the column span as text.
        Dim iGlossaryColSpan As String = "2"    ' number of columns to span in tables

        'Initialize string that will build the help file
        sBodyText = String.Empty
        giGlossaryStepCounter = 0

        'Create HTML head
        InsertHTMLHeadHTML("", sCSSFile, sBodyText)

        'Insert Table Headings
        InsertTableHeadingHTML("", "", iGlossaryColSpan, sBodyText)

        GetOptionalMeasureItem(sBodyText, iMeas)

        'End the last table
        EndHTMLTableHTML(sBodyText)
        'Close the html 
        EndHTMLDoc(sBodyText)

        'Output the string to HTML file
        Using sw As StreamWriter = New StreamWriter(gsMeasHelpHTML, False)

            sw.WriteLine(sBodyText)
        End Using


    End Sub
    ''' <summary>
    ''' Optional-measurement counterpart of GetMeasureItem, using the same gender folder choice and
    ''' the same image-row step but a separate list of items.
    ''' </summary>
    Friend Sub GetOptionalMeasureItem(ByRef sBodyText As String, iMeas As Integer)
        Dim sGender As String
        Select Case udtGlobal.ProgramFlag
            Case 2
                sGender = "Children"
            Case 3
                sGender = "Men"
            Case Else
                sGender = "Women"
        End Select

        Dim sImage As String = ""
        Dim sImagePath As String = gsSystemPath & "\Help\Images\MeasHelp\" & sGender & "\"
        'Set text and photo based on the selected optional measurement
        Select Case iMeas
            Case 1
                sImage = sImagePath & "CBTopLength.png"
                InsertHelpH1("Center Back to Top Length", sBodyText)
                InsertHelpRow("The measurement taken from center back at neck to the desired top length along the back of body.", sBodyText)
            Case 2
                sImage = sImagePath & "CBKneeLength.png"
                InsertHelpH1("Center Back to Knee Length", sBodyText)
                InsertHelpRow("The measurement taken from center back at neck to the knee along the back of body.", sBodyText)

            Case 3
                sImage = sImagePath & "CBFloorLength.png"
                InsertHelpH1("Center Back to Floor Length", sBodyText)
                InsertHelpRow("The measurement taken from center back at neck to the floor along the back of body.", sBodyText)

            Case 4
                sImage = sImagePath & "InseamLength.png"
                InsertHelpH1("Pant Inseam Length", sBodyText)
                InsertHelpRow("The measurement taken from the crotch to the ankle along the inside of the leg.", sBodyText)

            Case 5
                sImage = sImagePath & "KneeDepth.png"
                InsertHelpH1("Knee Depth", sBodyText)
                InsertHelpRow("The measurement take from the natural waist to the knee.", sBodyText)

            Case 6
                sImage = sImagePath & "SideseamFloor.png"
                InsertHelpH1("Sideseam to Floor", sBodyText)
                InsertHelpRow("The measurement taken from the natural waist to the floor along the side of the body.", sBodyText)

            Case 7
                sImage = sImagePath & "Underbust.png"
                InsertHelpH1("Underbust Circumference", sBodyText)
                InsertHelpRow("The measurement taken around the rib cage directly under the breasts and PARALLEL to the floor.", sBodyText)

            Case 8
                sImage = sImagePath & "LowWaistCir.png"
                InsertHelpH1("Low Waist Circumference", sBodyText)
                InsertHelpRow("The measurement taken around the body between the waist and hip and PARALLEL to the floor.", sBodyText)

            Case 9
                sImage = sImagePath & "ElbowLength.png"
                InsertHelpH1("Underarm to Elbow", sBodyText)
                InsertHelpRow("The measurement taken from the underarm to the elbow.", sBodyText)

            Case 10
                sImage = sImagePath & "WristLength.png"
                InsertHelpH1("Underarm to Wrist", sBodyText)
                InsertHelpRow("The measurement taken from the underarm to the wrist with the elbow bent.", sBodyText)

            Case 11
                sImage = sImagePath & "BustDepth.png"
                InsertHelpH1("Dart Point Vertical", sBodyText)
                InsertHelpRow("The measurement take from the shoulder at the neck point to the apex of the breast.", sBodyText)

            Case 12
                sImage = sImagePath & "BustPt.png"
                InsertHelpH1("Dart Point Horizontal", sBodyText)
                InsertHelpRow("The measurement take across the breasts from nipple to nipple.", sBodyText)

        End Select
        If sImage <> String.Empty Then PlaceMeasureImageBelow(sImage)
    End Sub



    ''' <summary>
    ''' Appends a table row holding the photo, but only when the file exists; a missing file adds
    ''' nothing and raises no error. The bitmap is loaded only to read its pixel size for the width
    ''' and height attributes.
    ''' </summary>
    Private Sub PlaceMeasureImageBelow(sImageName As String)

        Dim dScale As Double = 1

        If File.Exists(sImageName) Then

            ' The Using block disposes the bitmap once its dimensions have been read, releasing
            ' the image file.
            Using img1 As Bitmap = New Bitmap(sImageName)

            sBodyText = sBodyText & "<tr>" & vbCrLf
            ' Images up to 700 pixels wide keep dScale at 1 and are shown at their native size.
            If img1.Width > 700 Then
                ' This works out to Width / 700. For example, a width of 1050 gives 350 / 700 + 1
                ' = 1.5, so any wider image is shown exactly 700 pixels wide.
                dScale = ((img1.Width - 700) / 700) + 1
            End If
            ' The image cell spans three columns.
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf

            sBodyText = sBodyText & gsBlueDividerMeas & vbCrLf
            ' The src attribute is the file system path exactly as built. Width and height are
            ' divided by the same factor, so the aspect ratio is kept. For example, a 1050 by 900
            ' image becomes 700 by 600, with CInt rounding to whole pixels.
            sBodyText = sBodyText & "<div><img src=""" & sImageName & """class=""center""" & "alt=""""" & " width=""" & CInt(img1.Width / dScale) & """ height=""" & CInt(img1.Height / dScale) & """ /></div>" & vbCrLf
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf
            End Using
        End If




    End Sub
End Module
