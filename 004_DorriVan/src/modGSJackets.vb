' Builds the sewing-instruction sections for jacket, cape, wrap, poncho and coat styles, with one
' Sub per style. Each Sub appends to a text buffer that the caller passes ByRef. Every Sub bumps
' the shared step counter and sets a title, then adds a divider, the title, any notes or section
' labels, and one or more numbered list rows, and most then place one or more pictures from the
' guide-sheet image folder. Style fields, a sleeve flag and closure codes held outside the module
' decide which items and pictures appear. The title and image-path fields here are scratch values
' that each Sub overwrites.
Option Explicit On

Imports System.Windows.Forms

Friend Module modGSJackets
    ''' <summary>
    ''' Holds the full path of the picture about to be placed. Every Sub reassigns it right before
    ''' each PlaceImageWithCaptionAboveHTML call, so nothing useful carries over from one Sub or one
    ''' picture to the next.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Holds the title for the step being built. Each Sub sets it near the top and the following
    ''' InsertStepTitleHTML call reads it, so it never needs resetting between calls.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Column-span text given to every CreateNumberedListRowHTML call in this module. It is held as
    ''' a string, not a number, and changing it changes the argument that every list row opened here
    ''' receives.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Emits the blazer step under a fixed literal title rather than the stored style text, so it
    ''' reads "Sew Blazer" whatever style name is held. It adds five items (darts, side seams, seam
    ''' finish with waist clipping, shoulder seams, finish) and then one picture.
    ''' </summary>
    Friend Sub SewBlazer(ByRef sBodyText As String)
        ' The shared counter goes up by exactly one per Sub call, however many labelled sections
        ' or list rows the Sub then emits. Calling this Sub twice therefore counts two steps.
        giStepCounter += 1
        sStepTitle = "Sew Blazer"
        ' The divider comes before the title and takes no text argument, so whatever it produces
        ' is not written through sBodyText by this call.
        InsertImageDivider()
        ' The title helper is handed the module field, so the field must be set on the line above.
        ' A Sub that skipped that assignment would pass on the previous Sub's title.
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The True flag and sColSpan are the same for every list row in this module. Each
        ' CreateNumberedListRowHTML call is paired with a later EndNumberedListRowHTML call, and
        ' items are appended only between the two.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch front armhole darts and press toward the sideseam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.  Clip the seam allowances at the waistline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The relative part has no leading separator, so the result is a proper path only if
        ' GuideSheets already ends with one. The same holds for every image path built in this
        ' module.
        sImageName = udtImagePath.GuideSheets & "JACKETS\Blazer.png"
        ' The caption is String.Empty for every picture in this module. sBodyText is not passed,
        ' so the picture is not added through the caller's text by this call.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the bolero step with its title taken from udtStyleText.UStyle, so a stored style text
    ''' of "Bolero" gives the title "Sew Bolero". A note about optional lining comes before the
    ''' list, followed by five items and one picture.
    ''' </summary>
    Friend Sub SewBolero(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The note is inserted before the list row is opened and not through
        ' AppendNumberedListItemHTML, so it is not one of the numbered items.
        InsertGSNoteHTML("The bolero can be lined (not shown) before or after inserting sleeves.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the front to the back at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML("Finish remaining raw edges, as desired.", sBodyText)
        AppendNumberedListItemHTML("Raw edges can be clean finished or finished with decorative braid or serging.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\Bolero.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the cape step: shoulder and side seams, then the slit facing. Its items run in build
    ''' order (interface, finish edges, pin over the slit, stitch the rectangle, slash, turn and
    ''' tack). Each item refers to work done by the one before it, for example the slash follows the
    ''' rectangle stitched just above, so the items should keep this order.
    ''' </summary>
    Friend Sub SewCape(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The lining note uses the same pattern as the bolero: it sits between the title and the
        ' list row, and the text says lining is not shown.
        InsertGSNoteHTML("The cape can be lined (not shown), if desired.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the cape front to the cape back along the shoulder and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the cape together.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the slit facing, if desired.", sBodyText)
        AppendNumberedListItemHTML("Clean finish or serge the outer raw edges.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the slit facing over the slit matching the marking lines.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the rectangle as shown.", sBodyText)
        AppendNumberedListItemHTML("Slash through both layers along the slash line and diagonally into each corner.", sBodyText)
        AppendNumberedListItemHTML("Turn the facing to the inside, press, and tack in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\Cape.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the capelet step as a shorter form of the cape step. It has the same lining-note
    ''' pattern and the same three seam items, but no slit facing, and it places its own picture.
    ''' </summary>
    Friend Sub SewCapelet(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("The capelet can be lined (not shown).", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the capelet front to the capelet back along the shoulder and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the capelet together.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\Capelet.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the cloak step. Its title comes from udtStyle.StyleName, while the other Subs that
    ''' use a style name read udtStyleText.UStyle. udtStyle.UClosure shapes the step in two places:
    ''' the first list item and the first picture.
    ''' </summary>
    Friend Sub SewEveningCloak(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyle.StyleName
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Only closure code 1 adds the interfacing item. With code 1 the list has thirteen items;
        ' with any other code it has twelve.
        If udtStyle.UClosure = 1 Then
            AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the fabric along the button plackets.", sBodyText)
        End If
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the cloak center back seam and the lining center back seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, apply desired seam finish, and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the garment matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the entire outside edge leaving the neckline open.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn the garment right side out and press.", sBodyText)
        ' SetUnitTextPositions gets two text arguments, and the text it returns is spliced into
        ' the sentence between "about" and "from the stitching line". The item text is rebuilt on
        ' every call, so it follows whatever that function returns at the time.
        AppendNumberedListItemHTML("Baste two rows of ease stitches through both thicknesses along the neckline the stitches at each sideseam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Fold under one long edge of the neckline binding and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the binding along the neckline pulling up the basting stitches to gather.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and press toward the binding.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the binding in half and stitch the two short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Pin the folded edge of the binding over the seam line and stitch to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The button picture covers more codes than the interfacing item. Codes 1, 2, 4 and 5 get
        ' the picture, but only code 1 gets the interfacing step. With code 2 the picture appears
        ' without the item; with code 3, or any code not listed, neither appears and the pictures
        ' start at Cloak1.
        Select Case udtStyle.UClosure
            Case 1, 2, 4, 5
                sImageName = udtImagePath.GuideSheets & "JACKETS\CloakButtons.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                ' This divider is inside the Case, so when the button picture is skipped no extra
                ' divider comes before Cloak1.
                InsertImageDivider()
        End Select

        ' Cloak1 and Cloak2 are placed for every closure code, with one divider between them.
        sImageName = udtImagePath.GuideSheets & "JACKETS\Cloak1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "JACKETS\Cloak2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the crossover wrap step: thirteen items covering side seams, the front overlap,
    ''' shoulder seams, armholes and the collar. No picture is placed, so the step is text only.
    ''' </summary>
    Friend Sub SewCrossoverWrap(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the fronts to the back at the sideseams matching the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Stitch from the rectangle markings down to the hemline.", sBodyText)
        AppendNumberedListItemHTML("Clean finish and hem the long DiagonalClosure center front seams and the front and back hemlines.", sBodyText)
        ' Long item texts are split across source lines with & or the line-continuation character.
        ' The pieces join with no space added, so each break keeps its own space inside the
        ' quotes, as "markings " does here.
        AppendNumberedListItemHTML("On the fronts, lap the right front over the left front matching the shoulder seams and circle markings " _
                                   & "and pin.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK along the shoulder seams matching the raw edges " _
                                   & "and circle markings.", sBodyText)
        AppendNumberedListItemHTML("Stitch the right and left shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the seam allowances, as desired.", sBodyText)
        AppendNumberedListItemHTML("Clean finish and hem the right and left armhole openings. Apply bias binding or decorative trim, " &
                                   "if desired.", sBodyText)
        AppendNumberedListItemHTML("To make the collar, with RIGHT sides together, pin the short ends of the collar matching the notches and stitch.", sBodyText)
        AppendNumberedListItemHTML("Clean finish and hem the top edge of the collar.", sBodyText)
        ' This item ends the list with the collar joined at the neck edge; the two items after it
        ' are stitching and finishing of that same seam.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bottom edge of the collar to the neck edge of the top matching " &
                                   "the centers and marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch the collar to the neck edges.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
    End Sub
    ''' <summary>
    ''' Builds the deco cape step: nine items for hemming the layers, joining them, and making and
    ''' attaching the neck tie. It places no picture, so the step is text only.
    ''' </summary>
    Friend Sub SewDecoCape(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish and hem all edges of each layer except the neckline curves.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides to RIGHT sides, pin the two layers together matching the necklines and center fronts.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the neck tie in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch both short ends and the long edge leaving the seam line open between the circle markings.", sBodyText)
        ' Clipping to the circle markings here prepares the opening left in the item above; the
        ' next items press under and attach along that same opening.
        AppendNumberedListItemHTML("Trim the seams, clip the corners, turn right side out and press. Clip the seam allowance to the stitching line at each circle marking.", sBodyText)
        AppendNumberedListItemHTML("Press under the seam allowance on one side of the opening.", sBodyText)
        AppendNumberedListItemHTML("Pin the neck bow to the cape neck edge matching the raw edges and circle markings.", sBodyText)
        AppendNumberedListItemHTML("Stitch the neck bow to the neck edge between the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Press the raw edges inside the neck bow and pin the folded edge over the seam line and stitch in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
    End Sub
    ''' <summary>
    ''' Builds the hooded wrap step: hood seams, hood to back neckline, then shoulder and side
    ''' seams, ten items in all, and one picture. The trim-and-finish item appears after each seam,
    ''' so it is repeated rather than given once at the end.
    ''' </summary>
    Friend Sub SewHoodedWrap(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the top seam of the front hood.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam on the hood.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back hood to the back neckline along the neck seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder seams and stitching " _
                                   & "the back hood to the front hood matching centers and marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch the front to the back at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML("Finish remaining raw edges along the front as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\HoodedWrap.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the hoodie step in two labelled sections, making the hood and attaching it, each in
    ''' its own list row. When the sleeve condition holds, the second row gains three side-seam
    ''' items and a third picture is added.
    ''' </summary>
    Friend Sub SewHoodie(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Hoodie"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Section labels are inserted before each list row opens, so each labelled section is its
        ' own separate numbered row.
        InsertStepLabelHTML("Make Hood", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, sew the hood along the center back.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, fold the front hood facing along the seam line and press.", sBodyText)
        AppendNumberedListItemHTML("Fold the front hood facing to the inside again along the marked foldline.", sBodyText)
        AppendNumberedListItemHTML("Topstitch the facing close to the fold.", sBodyText)
        AppendNumberedListItemHTML("Overlap the right side of the hood over the left side matching the raw edges and triangle marking symbols and baste in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertStepLabelHTML("Attach Hood", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Reinforce the bottom edge of the front by stitching on each side of the of the triangle marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Clip seam allowance diagonally to each triangle marking symbol.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the hood to the front and back necklines matching centers and marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowances along the curve of the back neckline.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the front and back and topstitch through all thicknesses.", sBodyText)
        ' Not binds tighter than And, so this reads (Not gbShirtSleeve) And (udtStyle.SleeveStyle
        ' = 0), and And evaluates both sides. With gbShirtSleeve False and SleeveStyle 0 the row
        ' gets nine items. With gbShirtSleeve True, or any nonzero SleeveStyle, it keeps six.
        If Not gbShirtSleeve And udtStyle.SleeveStyle = 0 Then
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the sideseams from the hem to the " &
                                       "armhole markings.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowances at the armhole markings and clean finish the armholes.", sBodyText)
        End If
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\Hoodie1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "JACKETS\Hoodie2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' This repeats the test above so the side-seam picture appears exactly when the side-seam
        ' items do. Changing one condition without the other would let the text and the picture
        ' disagree.
        If Not gbShirtSleeve And udtStyle.SleeveStyle = 0 Then
            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "JACKETS\HoodieSideseams.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If
    End Sub
    ''' <summary>
    ''' Builds the jeans jacket step. Three labelled sections are always present (panels, yokes,
    ''' shoulder seams), and a fourth for side seams is added only when gbShirtSleeve is not set.
    ''' The same flag chooses the final picture.
    ''' </summary>
    Friend Sub SewJeansJacket(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Jeans Jacket"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Sew Jacket Panels", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the center front matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front to the side front matching the " &
                                   "marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back to the side back matching marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertStepLabelHTML("Attach Yokes", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front yoke to the front bodice along the yoke seamline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back yoke to the back bodice along the yoke seamline.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the yoke seams up toward the yokes.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertStepLabelHTML("Sew Shoulder Seams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' When gbShirtSleeve is set, the side seams are left out of this step entirely, label and
        ' row together. The picture below then switches to the shoulder-only version to match.
        If Not gbShirtSleeve Then
            InsertStepLabelHTML("Sew Side Seams", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the side seams.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
            AppendNumberedListItemHTML("Press the seams.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If
        sImageName = udtImagePath.GuideSheets & "JACKETS\JeansJacketPanels.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "JACKETS\JeansJacketYokes.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        ' Both branches place one picture, so the step always ends with three pictures; only the
        ' file used for the third depends on the flag.
        If Not gbShirtSleeve Then
            sImageName = udtImagePath.GuideSheets & "JACKETS\JeansJacketShoulderSideseams.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Else
            sImageName = udtImagePath.GuideSheets & "JACKETS\JeansJacketShoulderSeams.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If
    End Sub
    ''' <summary>
    ''' Covers the whole waistband in one nine-item list: interfacing, pressing, joining, the
    ''' lengthwise fold, mitred short ends, turning and topstitching.
    ''' SewJeansJacketWaistbandForZipper stops after the first four of these same items.
    ''' </summary>
    Friend Sub SewJacketWaistband(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Attach Waistband"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste or iron on interfacing to wrong side of waistband, if desired.", sBodyText)
        AppendNumberedListItemHTML("Press under the seam allowance on one long edge.", sBodyText)
        AppendNumberedListItemHTML("Pin and stitch waistband seam to bodice waistline seam matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim seam and press down toward waistband.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold waistband in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch, trim, and mitre the short seams.", sBodyText)
        AppendNumberedListItemHTML("Turn the waistband right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the long fold edge over the seam allowance.", sBodyText)
        AppendNumberedListItemHTML("Topstitch, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\SNGJacketWaistband.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Shares its title and first four items with SewJacketWaistband, but ends once the band is
    ''' stitched to the waistline and pressed. The fold, short-end stitching and finishing appear
    ''' instead in the last section of SewJeansJacketZipper, where the band is folded over the
    ''' zipper and facing.
    ''' </summary>
    Friend Sub SewJeansJacketWaistbandForZipper(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Attach Waistband"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste or iron on interfacing to wrong side of waistband, if desired.", sBodyText)
        AppendNumberedListItemHTML("Press under the seam allowance on one long edge.", sBodyText)
        AppendNumberedListItemHTML("Pin and stitch waistband seam to bodice waistline seam matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim seam and press down toward waistband.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\ZIPJacketWaistband1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' The longest step here, in three labelled sections: make and join the neckline facings, set
    ''' the separated zipper halves and the facing, then fold and finish the waistband around them.
    ''' Its pictures come from the CLOSURES and NECKLINES folders as well as JACKETS, so those files
    ''' are looked up under GuideSheets too.
    ''' </summary>
    Friend Sub SewJeansJacketZipper(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Attach Zipper and Facings"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Make the Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on " &
            "interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the garment front and back.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front facing to the back facing at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the shoulder seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertStepLabelHTML("Attach the Zipper", sBodyText)
        ' Both notes come after the zipper label but before its list row opens, so they sit ahead
        ' of that section's numbered items.
        InsertGSNoteHTML("The bottom of the zipper should end just above the foldline of the waistband.", sBodyText)
        InsertGSNoteHTML("The bottom edge of the front facing ends just below the waistband seam.  Stitch just to " & _
            "the waistband seamline.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Separate the zipper into two halves.", sBodyText)
        AppendNumberedListItemHTML("Pin the right side of the zipper to the right front along the seam line with the teeth facing toward " &
                                   "the sideseam and stitch.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the left side of the zipper.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the neckline facing to the front and back neckline matching " &
                                   "shoulder seams and center front seams.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the facing and understitch close to the seam line though the facing " & _
            "and both seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Press the facing to the inside of the garment and tack in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertStepLabelHTML("Finish the Waistband", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' This section starts from a waistband that is stitched to the waistline but not yet
        ' folded, which is where SewJeansJacketWaistbandForZipper leaves it. The first item then
        ' folds it so the zipper and facing end up inside.
        AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband back along the foldline matching the folded edge with " & _
            "the waistline seam.  The zipper and neckline facing will be sandwiched inside the waistband.", sBodyText)
        AppendNumberedListItemHTML("Stitch the two short ends at center front.", sBodyText)
        AppendNumberedListItemHTML("Turn the waistband right side out pulling out the corners and pin the folded edge along the waistline seam.", sBodyText)
        AppendNumberedListItemHTML("Stitch the waistband to the waistline seam.", sBodyText)
        AppendNumberedListItemHTML("Topstitch, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The three pictures match the three sections only in part: the first covers zipper and
        ' waistband, the second the neckline facing trim, the third the finished waistband, with a
        ' divider between each.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\JacketZipperWaistband.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\SNG\SNGJewelFacingTrim.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "JACKETS\ZIPJacketWaistband2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the layered cape step: thirteen items for hemming three layers, making and basting
    ''' the collar, lining the cape, and making and topstitching the neck bow. It places no picture,
    ''' so the step is text only.
    ''' </summary>
    Friend Sub SewLayeredCape(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish and hem the outer curved hemline of each layer.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides to RIGHT sides, pin the three layers together matching the necklines and center fronts.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch around the two short ends and the long unmarked edge of the collar.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, clip the corners, turn right side out and press.", sBodyText)
        ' The collar is basted here, before the lining is stitched on in the next items, so it
        ' ends up caught in the lining seam at the neck edge.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the collar to the neck edge matching the circle marking symbols, " &
                                   "raw edges and center fronts. Baste in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the cape matching the neck edges, center fronts, and hemlines.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the entire perimeter leaving an opening in the hemline for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, clip the corners and curves, turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the neck tie in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch both short ends and the long edge leaving a small opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, clip the corners, turn right side out and press. Slip stitch the opening closed.", sBodyText)
        AppendNumberedListItemHTML("Pin the neck bow to the cape neck edge centering it over the neckline seam and matching the circle " & _
            "markings and center back.", sBodyText)
        AppendNumberedListItemHTML("Top stitch the bow to the cape.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
    End Sub
    ''' <summary>
    ''' Builds the petal cape step: thirteen items with no picture. Layers are stacked in the order
    ''' 4, 3, 2, 1, and the items carry that stacking sequence, so reordering them would change the
    ''' assembly described.
    ''' </summary>
    Friend Sub SewPetalCape(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish and hem the entire perimeter of each layer, as desired.", sBodyText)
        AppendNumberedListItemHTML("To assemble the wrap, place layer 4 horizontally with RIGHT side up on a table.", sBodyText)
        AppendNumberedListItemHTML("Rotate layer 3 at a 45 degree angle and place on top of layer 4 with RIGHT side up matching " & _
            "neck edges and filled circle markings.", sBodyText)
        AppendNumberedListItemHTML("Rotate layer 2 at 45 degree angle opposite of layer 3 and place on top of layer 3 and 4 with RIGHT " & _
            "side up matching neck edges and filled circle markings.", sBodyText)
        AppendNumberedListItemHTML("Place layer 1 vertically on top of layer 2, 3, and 4 with RIGHT side up matching neck edges and " & _
            "filled circle markings and baste the neck edges.", sBodyText)
        AppendNumberedListItemHTML("At the neck edge, cut a slit through all four layers to the circle marking symbol.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, place the facing on top of the slit and stitch around the markings.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam and clip the stitching line at the point and turn facing to the inside and press.", sBodyText)
        AppendNumberedListItemHTML("Fold in one long side of the bias neck binding on the seam line and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the bias neck binding to the neck edge and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam and turn the binding to the inside.", sBodyText)
        AppendNumberedListItemHTML("Fold the short ends of the binding in and pin the folded edge of the neck binding to the stitching " & _
            "line and hand stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Sew a button and button loop at the opening.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
    End Sub
    ''' <summary>
    ''' Builds the pleated cape step: thirteen items with no picture. The bands are numbered 1 to 5;
    ''' Band 5 is attached first at the bottom edge, the rest are placed along their marked lines
    ''' afterwards, and Band 5 is turned over Band 4's seam last.
    ''' </summary>
    Friend Sub SewPleatedCape(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to capelet.", sBodyText)
        AppendNumberedListItemHTML("Clean finish and hem the front short edges of the capelet.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the short end of each neck bow to the short end of each side of the " & _
            "neck binding matching the notches and stitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold each neck bow section in half lengthwise and stitch the long bow " & _
            "seam from the neck binding seam around to the short end of the bow.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn the neck bows right side out.", sBodyText)
        AppendNumberedListItemHTML("Press one long side of the neck binding under along the seam line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the neck binding to neck edge of the capelet matching the raw edges X " & _
            "markings.", sBodyText)
        AppendNumberedListItemHTML("Turn the folded edge of the neck binding to the WRONG side of the capelet placing the fold along the " & _
            "stitching line and stitch in place. Stitch in the ditch, hand stitch, or top stitch, as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold Bands 1, 2, 3, 4, and 5 in half lengthwise and stitch each short end.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn the bands right side out and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin Band 5 to the bottom edge of the capelet matching the * symbols and stitch.", sBodyText)
        AppendNumberedListItemHTML("Place raw edges of each remaining band along the marked lines matching their corresponding marking symbols and stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Turn band 5 to the outside of the capelet over the seamline for band 4 and press. Slip stitch the ends of band 5 to the front of the capelet.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
    End Sub
    ''' <summary>
    ''' Builds the poncho step with one list row. Its items and its one picture depend on the exact
    ''' value of udtStyleText.UStyle, and three names are recognized. The title stays "Sew Poncho"
    ''' for all three, unlike the Subs that copy the style text into the title.
    ''' </summary>
    Friend Sub SewPoncho(ByRef sBodyText As String)
        ' The title is set before the counter is bumped here, but neither line reads the other, so
        ' the result matches the other Subs.
        sStepTitle = "Sew Poncho"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' A name matching none of the cases adds no items, so the list row is opened and closed
        ' empty. "Poncho" gives three items, "Vee Poncho" three, and "Square Poncho" five.
        Select Case udtStyleText.UStyle
            Case "Poncho"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the poncho front to the poncho back at the shoulder " &
                                           "seams and sidseseams and stitch.", sBodyText)
                AppendNumberedListItemHTML("Trim the seams and apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the armhole openings and hemline.", sBodyText)
            Case "Vee Poncho"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the poncho front to the poncho back at the shoulder " &
                                           "seams and stitch.", sBodyText)
                AppendNumberedListItemHTML("Trim the seams and apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the hemline.", sBodyText)
            Case "Square Poncho"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the poncho front to the poncho back at the shoulder seams and stitch.", sBodyText)
                AppendNumberedListItemHTML("Trim the seams and apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the hemline.", sBodyText)
                AppendNumberedListItemHTML("Turn the poncho right side out and lay flat.", sBodyText)
                AppendNumberedListItemHTML("Match the sideseams and hemline and stitch along the armhole markings on each side.", sBodyText)
        End Select
        EndNumberedListRowHTML(sBodyText)
        ' This second Select only picks the picture. "Poncho" has no Case of its own and reaches
        ' Poncho.png through Case Else, as does any unmatched name, so sImageName is always
        ' assigned before the picture is placed.
        Select Case udtStyleText.UStyle
            Case "Vee Poncho"
                sImageName = udtImagePath.GuideSheets & "JACKETS\PonchoVee.png"
            Case "Square Poncho"
                sImageName = udtImagePath.GuideSheets & "JACKETS\PonchoSquare.png"
            Case Else
                sImageName = udtImagePath.GuideSheets & "JACKETS\Poncho.png"
        End Select
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the shrug step in three labelled sections (center back seam, shoulder and side seams,
    ''' finishing with optional lining), then two pictures separated by a divider.
    ''' </summary>
    Friend Sub SewShrug(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Shrug"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Sew Center Back Seam", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seam.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertStepLabelHTML("Sew Shoulder and Sideseams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, sew the shoulder and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the sleeve hem.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertStepLabelHTML("Finish the Shrug", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Finish the remaining raw edges as desired.", sBodyText)
        ' The lining items that follow are always included; no flag is tested, so choosing between
        ' lining and edge finishing is left to the reader of the text.
        AppendNumberedListItemHTML("The shrug can be lined (shown below) or the raw edges can be clean finished or finished with " &
            "decorative serging or stitches.", sBodyText)
        AppendNumberedListItemHTML("To line the shrug, cut the front and back lining from the original patterns and complete the same " & _
            "as the shrug.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining to the shrug around the center front, back neckline, " &
            "and back hemline leaving an opening at the back hemline for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the shrug right side out through the opening in the lining.", sBodyText)
        AppendNumberedListItemHTML("Press the seams.", sBodyText)
        AppendNumberedListItemHTML("Turn the sleeve hem seam allowance of the lining to the inside and stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Stitch the opening at the hem closed.", sBodyText)
        ' Closure codes 1 and 2 add the fastener item as the ninth item of this row. Any other
        ' code ends the row after eight items.
        Select Case udtStyle.UClosure
            Case 1, 2
                AppendNumberedListItemHTML("Make buttonholes and sew on buttons or add other fasteners, as desired.", sBodyText)
        End Select
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\Shrug1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "JACKETS\Shrug2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the swing cape step: five items and one picture. The side seam is stitched only from
    ''' the hemline to the filled circle marking, and the last item finishes the raw edge left
    ''' unstitched on that seam.
    ''' </summary>
    Friend Sub SewSwingCape(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the swing cape front to the swing cape back matching the shoulder " & _
            "seams, sideseams and circle and rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Stitch the cape front to the cape back at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the cape front to the cape back from the hemline to the filled circle marking on the sideseam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML("Clean finish, serge or apply decorative stitches to the remaining sideseam raw edge.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\SwingCape.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the tails step: bodice seams, tail darts, optional lining, overlap at center back,
    ''' and joining the tails to the bodice at the waist. It has eleven items and three pictures,
    ''' separated by dividers.
    ''' </summary>
    Friend Sub SewTailcoatPeplum(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Tails"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together stitch the bodice shoulder seams and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the tails sideseam darts.", sBodyText)
        ' Both the lining and the no-lining items are always emitted; no flag is tested, so the
        ' reader picks the branch from the wording of each item.
        AppendNumberedListItemHTML("If lining the tails, with RIGHT sides together, stitch the lining to the tails along the center back " & _
            "and hemline leaving the waistline open.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seam allowances and turn right side out.", sBodyText)
        AppendNumberedListItemHTML("Fold back along the marking at center back and clean finish.", sBodyText)
        AppendNumberedListItemHTML("With WRONG side to  RIGHT side, overlap the left and right tails match the center back marking.", sBodyText)
        AppendNumberedListItemHTML("Baste along the waistline to secure.", sBodyText)
        AppendNumberedListItemHTML("If not lining the tails, clean finish all raw edges except the waistline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the tails to the bodice along the waistline seam.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\TailCoatSeams.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "JACKETS\TailCoat1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "JACKETS\TailCoat2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the trench coat step. The epaulette, belt and belt-loop sections are always present,
    ''' and a sleeve strap section is added only when udtStyle.SleeveCuff is 0. The single picture
    ''' is the same in both cases.
    ''' </summary>
    Friend Sub SewTrenchCoat(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Trench Coat"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Make Epaulettes", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch around each epaulette leaving the short flat end open.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Position each epaulette along the shoulder seam matching the raw edges of the epaulette and " & _
            "armscye at the shoulder.", sBodyText)
        ' Epaulettes, belt loops and sleeve straps are each basted before a later seam is sewn, so
        ' this step's text assumes it is read before the sleeve and side seams are stitched.
        AppendNumberedListItemHTML("Baste into place prior to attaching the sleeve.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertStepLabelHTML("Make Belt", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the belt in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam allowances including both short ends leaving an opening in the center " & _
            "for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Slip stitch the opening closed.", sBodyText)
        AppendNumberedListItemHTML("Topstitch, if desiredl", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertStepLabelHTML("Make Belt Loops", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold each belt loop in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the long seam line.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, turn right side out, and press.", sBodyText)
        AppendNumberedListItemHTML("Topstitch, if desired.", sBodyText)
        AppendNumberedListItemHTML("Baste the belt loops to the sideseam at the waistline prior to stitching the garment sideseams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' Any nonzero SleeveCuff value leaves out the whole Make Sleeve Straps label and row, not
        ' just its items, so no empty section is left behind.
        If udtStyle.SleeveCuff = 0 Then
            InsertStepLabelHTML("Make Sleeve Straps", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, fold each sleeve strap in half lengthwise.", sBodyText)
            AppendNumberedListItemHTML("Stitch along one short end, pivoting at the corner, and then along the long seamline leaving " &
                                       "one short end open for turning.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowances, turn right side out, and press.", sBodyText)
            AppendNumberedListItemHTML("Baste each sleeve strap along the underarm seam of the sleeve prior to stitching the sleeve seam.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If
        sImageName = udtImagePath.GuideSheets & "JACKETS\TrenchCoat.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Builds the yoke step under the literal title "Sew Yoke": front darts, back yoke seam, seam
    ''' finish, pressing up toward the neckline and optional topstitching. It has five items and one
    ''' picture.
    ''' </summary>
    Friend Sub SewYokedSwing(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Yoke"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch the front shoulder darts.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the back yoke to the back matching the center back and sideseam " &
                                    "and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press seam allowances up toward neckline.", sBodyText)
        AppendNumberedListItemHTML("Topstitch if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "JACKETS\YokedSwing.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
End Module
