Option Explicit On

Imports System.IO

''' <summary>
''' The settings dictionary of the Help window (Settings tab): one page per style setting of the
''' settings tree (modHelpTrees.SetStyleSettingsTree), written to Contents\HTML\Settings.htm.
''' </summary>
Module modSettingsHelp

    ''' <summary>
    ''' Maps each setting's name to its help paragraph. Lookups compare the whole key exactly and
    ''' are case-sensitive, so a key must match the tree node's text character for character,
    ''' slashes and spacing included. For example, "Cb/Waist Drop" is found but "CB/Waist Drop" is
    ''' not. The initializer adds the entries one by one, so a repeated name would throw while the
    ''' module initializes, and every later use of the module would then fail.
    ''' </summary>
    Private ReadOnly dictSettings As New Dictionary(Of String, String) From {
        {"Armhole Depth", "Lowers (positive) or raises (negative) the underarm point of the armhole from the body's armhole depth.  A deeper armhole gives more room for the arm and for sleeves worn over other garments."},
        {"Armhole Shape", "Moves the front or back armhole curve up/down and left/right to follow the shape of the body at the chest and shoulder blades."},
        {"Back Vent Height", "The height of the back vent above the hem."},
        {"Belt Width", "The finished width of the belt."},
        {"Blousing", "Extra length added above the waist so the bodice blouses over a waistband or casing."},
        {"Bra Center Back Height", "The height of the bra band at center back."},
        {"Bra Center Piece Height", "The height of the center front piece between the cups."},
        {"Bra Center Piece Width", "The width of the center front piece between the cups."},
        {"Bra Cup Shape", "The shape of the cup seamlines."},
        {"Bra Lower Band Width", "The width of the band below the cups."},
        {"Bra Strap Offset", "How far the straps are set apart from the bust point."},
        {"Bra Stretch Type", "The stretch of the bra fabric; the pattern is reduced by it."},
        {"Bra Underarm Height", "The height of the bra at the side, under the arm."},
        {"Bra Upper Cup Height", "The height of the upper cup above the bust point."},
        {"Bust Cup Adjustment", "Adds room at the bust for a fuller cup by lengthening and widening the front at the bust point."},
        {"Button Size", "The diameter of the buttons; the button stand and the buttonholes follow it."},
        {"Cap Ease", "The ease eased into the sleeve cap between the front and back notches."},
        {"Cap Height", "The height of the sleeve cap from the underarm line to the top.  A higher cap fits closely; a lower cap gives more movement."},
        {"Center Back Extension", "Adds length at center back below the hem, for a longer back."},
        {"Center Front Extension", "Adds length at center front below the hem, for a curved or longer front."},
        {"Center Waist Depth", "How far the waistline dips below the natural waist at center front and back."},
        {"Cb/Waist Drop", "Lowers the back waistline at center back."},
        {"Cf/Waist Drop", "Lowers the front waistline at center front."},
        {"Chest Ease", "The ease added to the chest (bust) measurement.  More ease gives a looser fit."},
        {"Collar Points", "The length of the collar's front points."},
        {"Collar Spread", "How far apart the collar points sit at center front."},
        {"Collar Width", "The width of the collar from the neckline to its outer edge."},
        {"Crotch Cut", "The shape of the crotch curve: slacks, trousers or jeans."},
        {"Crotch Ease", "The ease added to the crotch length."},
        {"Crotch Extension", "The length of the front and back crotch extensions."},
        {"Crotch Shape", "Moves the front or back crotch curve up/down and left/right."},
        {"Crotch Width", "The width of the crotch."},
        {"Cuff Length", "The length of the cuff around the wrist."},
        {"Cuff Width", "The finished height of the cuff."},
        {"Dart Length", "The length of the darts from the seam to the dart point."},
        {"Dart Override", "How far the dart ends above the bust point."},
        {"Dart Point Horizontal", "Moves the dart point towards or away from center front."},
        {"Dart Point Vertical", "Moves the dart point up or down."},
        {"Dart Position", "Where the dart sits along its seam."},
        {"Ease", "Ease is the room between the body and the garment.  Wearing ease allows movement; design ease gives the style its shape."},
        {"Elbow Circum", "The circumference of the sleeve at the elbow."},
        {"Elbow Depth", "The distance from the underarm to the elbow."},
        {"Facing Width", "The width of the facings at the neckline, armholes and front opening."},
        {"Fit Garment Overlay", "Shows the fit garment under the style's patterns for comparison."},
        {"Flare", "The flare added at the hem."},
        {"Flare Depth", "The distance between the flares."},
        {"Gathers", "The fullness added for gathering."},
        {"Godet Height", "The height of the godets inserted at the hem."},
        {"Godet Width", "The width of the godets at the hem."},
        {"Hem Allowance", "The allowance turned up at the hem."},
        {"Hem Length", "The finished length of the garment."},
        {"Hemline Gathers", "The fullness gathered into the hem band or ruffle."},
        {"Hem Move", "Lengthens or shortens the garment at the hem."},
        {"Hemline Width", "The width of the hem band."},
        {"Hem Shape Depth", "The depth of the shaped hem (curved, shirttail, angled)."},
        {"Hip Depth", "The distance from the waist to the fullest part of the hip."},
        {"Hip Ease", "The ease added to the hip measurement."},
        {"Hip Shape", "The shape of the side seam between the waist and the hip."},
        {"Inseam Length", "The length of the inner leg seam."},
        {"Kick Pleat Height", "The height of the kick pleat above the hem."},
        {"Knee Depth", "The distance from the waist to the knee."},
        {"Knee Width", "The width of the leg at the knee."},
        {"Lapel Angle", "The angle of the lapel's outer edge."},
        {"Lapel Width", "The width of the lapel."},
        {"Neck Depth", "How far the front or back neckline is lowered."},
        {"Neck Point", "Moves the neck point along the shoulder."},
        {"Neck Shape", "Moves the front or back neckline curve up/down and left/right."},
        {"Neck Split", "Divides the neck width between the front and back."},
        {"Neck Width", "Widens or narrows the neckline at the shoulder."},
        {"Notch Angle", "The angle of the notch between collar and lapel."},
        {"Notch Collar Point", "The position of the collar point at the notch."},
        {"Notch Depth", "How far the notch sits below the neckline."},
        {"Notch Width", "The width of the notch."},
        {"Number of Pleats", "The number of pleats."},
        {"Pant Cuff Width", "The finished height of the pant cuff."},
        {"Pant Flare", "The flare added to the pant leg at the hem."},
        {"Pant Hem Circum", "The circumference of the pant leg at the hem."},
        {"Pant Hem Move", "Lengthens or shortens the pants at the hem."},
        {"Pant Inseam Length", "The inseam length of the pants."},
        {"Pant Knee Depth", "The distance from the waist to the knee of the pants."},
        {"Pant Knee Width", "The width of the pant leg at the knee."},
        {"Pant Panel Width", "The width of the side panels of paneled pants."},
        {"Pant Waist Circum", "The finished waist circumference of the pants."},
        {"Peak Depth", "How far the peak of a peaked lapel sits above the notch."},
        {"Pleat Depth", "The depth of each pleat."},
        {"Pleat Width", "The width of each pleat."},
        {"Pocket Bag Depth", "The depth of the pocket bag below the opening."},
        {"Pocket Depth", "The depth of the pocket from the waist."},
        {"Pocket Height", "The height of the pocket."},
        {"Pocket Opening", "The width of the pocket opening."},
        {"Pocket Width", "The width of the pocket."},
        {"Raise Waistline", "Raises the waistline above the natural waist."},
        {"Seam Allowance", "The allowance added around each pattern piece for the seams.  Set it to 0 to print the stitching lines only."},
        {"Shoulder Dart Position", "The position of the shoulder dart along the shoulder."},
        {"Shoulder Height", "Raises or lowers the shoulder point, for square or sloping shoulders."},
        {"Shoulder Length", "Lengthens or shortens the shoulder seam."},
        {"Shoulder Point", "Moves the shoulder point forwards or backwards."},
        {"Side/Arm Point", "Moves the side seam at the underarm."},
        {"Side/Hip Point", "Moves the side seam at the hip."},
        {"Side/Waist Drop", "Lowers the waistline at the side seam."},
        {"Side/Waist Point", "Moves the side seam at the waist."},
        {"Sideseam Movement", "Moves the whole side seam towards the front or back."},
        {"Skirt Gathers", "The fullness gathered into the skirt's waist."},
        {"Skirt Waist Circum", "The finished waist circumference of the skirt."},
        {"Sleeve Cap Ease", "The ease of the sleeve cap."},
        {"Sleeve Cap Gathers", "The fullness gathered into a puffed sleeve cap."},
        {"Sleeve Cap Height", "The height of the sleeve cap."},
        {"Sleeve Cuff Length", "The length of the sleeve cuff."},
        {"Sleeve Cuff Width", "The width of the sleeve cuff."},
        {"Sleeve Elbow Circum", "The circumference of the sleeve at the elbow."},
        {"Sleeve Elbow Depth", "The distance from the underarm to the elbow."},
        {"Sleeve Flare", "The flare added to the sleeve at the hem."},
        {"Sleeve Hem Circum", "The circumference of the sleeve at the hem."},
        {"Sleeve Hem Allowance", "The hem allowance of the sleeve."},
        {"Sleeve Length", "The length of the sleeve from the shoulder."},
        {"Sleeve Pleat Width", "The width of the pleats in the sleeve."},
        {"Strap Width", "The finished width of the straps."},
        {"Stretch Type", "The stretch of the fabric; knit patterns are reduced by it."},
        {"Torso Darts", "The number of darts in the torso, front and back."},
        {"Tummy Adjustment", "Adds room over the tummy by lowering and widening the front at the waist."},
        {"Upper Back Dart", "The dart at the upper back (shoulder or neckline) that shapes the back over the shoulder blades."},
        {"Waistline Width", "The width of the waistband or casing."},
        {"Waist Darts", "The number of waist darts, front and back."},
        {"Waist Ease", "The ease added to the waist measurement."},
        {"Wild Cut", "Cuts the pattern with extra room for altering during fitting."},
        {"Yoke Depth", "The depth of the yoke from the shoulder or waist."},
        {"Zipper Type", "The kind of zipper: centered, lapped, invisible, exposed or separating."}}

    ''' <summary>
    ''' Writes the settings page for sDictItem (the settings tree's node text).
    ''' </summary>
    Friend Sub GenerateSettingsHTML(ByVal sDictItem As String)
        ' The page is built up in this one string. The calls below run in page order, from the
        ' HTML head first to the document end last, and the finished text is written out in one
        ' go.
        Dim sBodyText As String = String.Empty
        ' This stays Nothing unless TryGetValue finds the setting. The missing-help branch never
        ' reads it, so no empty or null text is ever passed on as help.
        Dim sText As String = Nothing

        ' Every step, from building the page to writing the file, is inside this block, so a
        ' failure anywhere is reported once and never reaches the caller.
        Try
            ' The title and stylesheet are the same for every setting. Only the heading and body
            ' text below change from one setting to another.
            InsertHTMLHeadHTML("Style Settings", "css\help.css", sBodyText)
            PlaceLogoImageHTML(sBodyText)
            ' The help rows added below belong between this table heading and the EndHTMLTableHTML
            ' call. Moving a row outside that pair would place it outside the table.
            InsertTableHeadingHTML("Style Settings", gsBlueDivider, "3", sBodyText)
            ' The heading is written before the lookup, so the page names the requested setting
            ' even when there is no help for it.
            InsertHelpH1(sDictItem, sBodyText)
            ' AndAlso short-circuits, so TryGetValue is never called with a Nothing key, which
            ' would throw. The lookup both tests for the key and fetches its text in one step. For
            ' example, "Hem Move" finds its entry, while "hem move" falls to the missing-help
            ' branch.
            If sDictItem IsNot Nothing AndAlso dictSettings.TryGetValue(sDictItem, sText) Then
                ' This row holds the help paragraph for the matched setting.
                InsertHelpRow(sText, sBodyText)
                ' The unit name is read from udtGlobal.sUnits at the moment the page is generated.
                ' If the units change later, the page shows the new unit only once it is generated
                ' again.
                InsertHelpNoteHTML("Settings are shown in " & udtGlobal.sUnits & " and are kept for the garment type.", sBodyText)
            Else
                ' An unknown or Nothing setting still produces a complete page, so Settings.htm
                ' never keeps showing the text of the setting that was displayed before it.
                InsertHelpRow("There is no help for this setting.", sBodyText)
            End If
            ' This closes the table before the footer is added, so the footer sits outside it.
            EndHTMLTableHTML(sBodyText)
            ' The footer uses the gray divider, while the table heading above uses the blue one.
            InsertHelpFooterHTML(sBodyText, gsGrayDivider)
            ' This must be the last helper call, because anything appended after the document end
            ' would fall outside the page.
            EndHTMLDoc(sBodyText)

            ' There is one shared file for every setting, and the False argument makes the writer
            ' overwrite it, not append to it. Each call therefore replaces the previous setting's
            ' page. The Contents\HTML folder must already exist under gsSystemPath. If it does
            ' not, the writer throws, the error goes to the handler below, and the old file is
            ' left as it was.
            Using sw As New StreamWriter(gsSystemPath & "\Contents\HTML\Settings.htm", False)
                ' The whole page goes out in one write, with a line break added at the end. The
                ' Using block closes the file, which also flushes it, whether or not the write
                ' succeeds.
                sw.WriteLine(sBodyText)
            End Using
        Catch ex As Exception
            ' Any exception is passed to GeneralError with this method's name and is not rethrown,
            ' so the caller carries on. If the failure happens before the file is opened, the page
            ' on disk is the previous one.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
