''' <summary>
''' Builds the collar part of a sewing guide sheet for collars sewn without a separate neck facing.
''' Each routine appends numbered HTML instructions to a body string owned by the caller and places
''' the matching pictures. NoFacingCollarGuideSheet is the entry point: it sends crossover collars,
''' closures 4 and 5, and some back necklines to other builders, and otherwise writes one titled
''' step whose list depends on the numeric collar style, then calls NoFacingCollarPics.
''' SewNoFacingCollarBinding and SewCrossoverCollar each write a whole step of their own. All of
''' them read the shared style records and raise the global step counter once per titled step. They
''' also share module fields for the title, collar name, closure abbreviation and image paths, which
''' NoFacingCollarPics sets again before it builds any path.
''' </summary>
Module modGSCollarsNoFacings
    ''' <summary>
    ''' Title of the step being written; it is set just before InsertStepTitleHTML and read only by
    ''' that call.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Path of a picture placed full width. It is reused for every picture in a sequence, so each
    ''' assignment has to be followed by its Place call before the next one overwrites it.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Left picture path for PlaceImagesTwoWithCaptionHTML; sImageName2 below holds the right one.
    ''' </summary>
    Private sImageName1 As String
    Private sImageName2 As String
    ''' <summary>
    ''' Collar style text with its spaces removed, used as the name part of picture file names.
    ''' NoFacingCollarGuideSheet sets it and NoFacingCollarPics sets it again, mapping style 100 to
    ''' BowTie.
    ''' </summary>
    Private sCollarStyle As String
    ''' <summary>
    ''' Filled from GetGSFrontClosureAbbr and used as both the folder name and the file-name prefix
    ''' in closure-specific picture paths.
    ''' </summary>
    Private sFClosure As String   'front closure used for collar placement section
    ''' <summary>
    ''' Column span handed to every CreateNumberedListRowHTML call in this module, so all
    ''' instruction lists here have the same width. It is kept as text, the form in which the row
    ''' builder receives it.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"


    ''' <summary>
    ''' Writes the collar step for a garment without neck facings into sBodyText, which is passed
    ''' ByRef and only grows by appending. The order of the tests matters. Style 25 wins over every
    ''' closure and neckline, then closures 4 and 5 win, then back necklines 2 to 5 and 100; only
    ''' what is left reaches the generic step here. A collar style with no Case in the inner Select
    ''' still gets a numbered title and its pictures, but no instruction list.
    ''' </summary>
    Friend Sub NoFacingCollarGuideSheet(ByRef sBodyText As String)
        ' Spaces are stripped so the text can form part of a file name; a text such as Wide Lapel
        ' becomes WideLapel.
        sCollarStyle = Replace(udtStyleText.CollarStyle, Space(1), "")
        Select Case udtStyle.CollarStyle
            ' Crossover collars get their own step, which skips the closure and neckline checks
            ' below and the call to NoFacingCollarPics.
            Case 25 'Crossover Collar
                SewCrossoverCollar(sBodyText)
            Case Else
                ' Closures 4 and 5 go to SewBPCollars whatever the collar style, so the closure
                ' tests further down never see these two values.
                If udtStyle.UClosure = 4 Or udtStyle.UClosure = 5 Then
                    SewBPCollars(sBodyText)
                Else
                    ' SewOpenNeckCollars writes the whole step for these back necklines; the Exit
                    ' Sub stops this routine from adding a second title and a set of pictures.
                    Select Case udtStyle.BNeckline
                        Case 2, 3, 4, 5, 100
                            SewOpenNeckCollars(sBodyText)
                            Exit Sub
                    End Select
                    ' The title uses the display text with its spaces kept, unlike sCollarStyle,
                    ' so a text such as Peter Pan gives the title Peter Pan Collar.
                    sStepTitle = udtStyleText.CollarStyle & " Collar"
                    ' The counter is raised once for this step, before the divider and title are
                    ' written. The branches above that leave early do not touch it here.
                    giStepCounter += 1
                    InsertImageDivider()
                    InsertStepTitleHTML(sStepTitle, sBodyText)
                    ' Each Case opens a row with CreateNumberedListRowHTML and closes it with
                    ' EndNumberedListRowHTML. Notes and step labels are written outside any open
                    ' row, so a new list item must go before the End call of its own row.
                    Select Case udtStyle.CollarStyle
                        Case 5  'Turn of the Century Collar
                            ' Turn of the Century collar: a collar and facing pair, turned, then
                            ' attached to the neck seam only when there is a closure.
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                            AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                            AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                            ' With closure 0 the list stops after the topstitching item and leaves
                            ' out pinning, clipping and stitching to the neck. Any other value
                            ' that reaches this point, which cannot be 4 or 5, adds those three
                            ' items.
                            Select Case udtStyle.UClosure
                                Case 0 'No Closure
                                Case Else
                                    AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)

                                    AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
                                    AppendNumberedListItemHTML("Stitch the collar to the neck seam.", sBodyText)
                            End Select
                            EndNumberedListRowHTML(sBodyText)
                        ' Both notes go ahead of the list row so they appear above the numbered
                        ' steps. The pictures for this style are named BowTie rather than taken
                        ' from the style text.
                        Case 100 'Bow Tie Collar
                            InsertGSNoteHTML("Depending upon the selected collar width, this collar may be pressed so that it stands up around the neck or it may fold over at the neck seam.", sBodyText)
                            InsertGSNoteHTML("This collar can be sewn with the RIGHT side of the collar against the WRONG side of the garment.  Serge the seam allowances and flip the collar to the outside to cover the seam.  The collar binding would be omitted", sBodyText)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
                            AppendNumberedListItemHTML("Trim the seams, turn the collar right side out and press.", sBodyText)
                            ' The gathering distance is spliced into the sentence from
                            ' SetUnitTextPositions, which is given two measurement strings.
                            AppendNumberedListItemHTML("Baste two rows of gathering stitches along the neck seam of the collar.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                            AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts and center backs.", sBodyText)
                            AppendNumberedListItemHTML("Pull up the gathering stitches to gather the collar evenly between each pinned section.", sBodyText)
                            AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
                            ' The list ends with basting and a warning not to trim, rather than
                            ' with final stitching.
                            AppendNumberedListItemHTML("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                        ' Styles 4 and 6 share one list. Style 30 below writes the same items in
                        ' the same order as its own Case, so a wording change in one has to be
                        ' copied to the other.
                        Case 4, 6 'V-Neck Tie and Bow Tie Collar

                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                            AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                            AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                            AppendNumberedListItemHTML("Pin each collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and the rectangle markings to the garment shoulder seams.  Clip the garment neck seam where needed.", sBodyText)
                            AppendNumberedListItemHTML("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                        ' Its items match those of styles 4 and 6 word for word.
                        Case 30 'Wide Lapel Collar
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                            AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                            AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                            AppendNumberedListItemHTML("Pin each collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and the rectangle markings to the garment shoulder seams.  Clip the garment neck seam where needed.", sBodyText)
                            AppendNumberedListItemHTML("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                        ' Styles 3 and 29 share a fold-along-foldline list. It attaches the collar
                        ' with right sides together, finishes the allowances, and stitches them
                        ' down close to the collar seam.
                        Case 3, 29 'Sailor Collar and Tuxedo Lapel
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one half of the collar as shown.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half lengthwise along the foldline.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the two short ends.", sBodyText)
                            AppendNumberedListItemHTML("Trim the seam allowances and clip the corners diagonally.", sBodyText)
                            AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the collar to the neck seam matching the marking symbols, center fronts and center backs.", sBodyText)
                            AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                        ' The collar is joined into a loop at its short ends before being folded
                        ' and stitched to the neck seam, with the diamond markings at center
                        ' front.
                        Case 9  'Peter Pan Collar
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, fold collar in half matching short ends and stitch short ends.", sBodyText)
                            AppendNumberedListItemHTML("Trim the seam, apply desired seam finish, and press the seam.", sBodyText)
                            AppendNumberedListItemHTML("With WRONG sides together, fold collar in lengthwise along the foldline matching the raw edges and press.", sBodyText)
                            AppendNumberedListItemHTML("Fold the collar in half along the seam line and press.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols.  Match the diamond marking symbols to garment center front.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the collar along the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                        ' Unlike the Peter Pan list, there is no staystitching item. This matches
                        ' NoFacingCollarPics, which also leaves out PlaceStaystitching for style
                        ' 11.
                        Case 11  'Mandarin Banded Collar
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, fold collar in half matching short ends and stitch short ends.", sBodyText)
                            AppendNumberedListItemHTML("Trim the seam, apply desired seam finish, and press the seam.", sBodyText)
                            AppendNumberedListItemHTML("With WRONG sides together, fold collar in half lengthwise along the foldline matching the raw edges and press.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols.  The diamond symbols mark center front.", sBodyText)
                            AppendNumberedListItemHTML("Stretch the collar to fit the neck seam between the markings and stitch the collar.", sBodyText)
                            AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                        ' This list has no staystitching item either, and style 24 is also left
                        ' out of PlaceStaystitching in the pictures routine. The collar is folded
                        ' and stretched to fit, not joined into a loop first.
                        Case 24 'Notched Lapel Collar
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("With WRONG sides together, fold collar in half lengthwise along the foldline matching the raw edges and press.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols and center front.", sBodyText)
                            AppendNumberedListItemHTML("Stretch the collar to fit the neck seam between the markings and stitch the collar.", sBodyText)
                            AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                        ' Written as four labelled rows, with each label placed before its row is
                        ' opened: tab, binding, attaching and finishing. Only the last row depends
                        ' on any setting.
                        Case 28  'Henley Placket Collar
                            InsertGSNoteHTML("If you have not sewn the Henley before, we highly recommend that you practice on scrap fabric first.", sBodyText)
                            InsertStepLabelHTML("Stitch the Tab", sBodyText)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the placket opening at the center front of the garment.", sBodyText)
                            AppendNumberedListItemHTML("Clip diagonally into each corner to the staystitching.", sBodyText)
                            AppendNumberedListItemHTML("Apply interfacing on one half of the each placket.", sBodyText)
                            AppendNumberedListItemHTML("With WRONG sides together, fold under one long edge of each placket and press.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin each placket to the placket opening matching the seam lines with the staystitching.", sBodyText)
                            AppendNumberedListItemHTML("Stitch in place just to the bottom seam line of the placket and back stitch.", sBodyText)
                            AppendNumberedListItemHTML("Trim the seam allowances carefully and press all seam allowances of both plackets toward the center front.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                            InsertStepLabelHTML("Make the Binding", sBodyText)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("Turn under one long seam allowance on the binding and press.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, fold the binding in half lengthwise and stitch the short ends. Trim and clip the seam.  Cut corners diagonally.", sBodyText)
                            AppendNumberedListItemHTML("Turn the binding right side out and press.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                            InsertStepLabelHTML("Attach the Binding", sBodyText)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Pin the binding to the RIGHT side of the garment along the neck seam, matching center fronts.  The center front edge of the collar will end at the center of each placket.  Be sure to keep the fold edge of the binding facing free of the neck seam.  Clip the garment neck seam where needed.", sBodyText)
                            AppendNumberedListItemHTML("Fold each tab section back on itself along the placket fold line and over the binding RIGHT SIDES together.  The folded edge of each placket should line along the staystitching of the placket opening.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the binding along the neck seam and across each tab section.", sBodyText)
                            AppendNumberedListItemHTML("Trim and grade the neck seam allowances.", sBodyText)
                            AppendNumberedListItemHTML("Turn the plackets right side out and press along the neck edge.", sBodyText)
                            AppendNumberedListItemHTML("Slip stitch the folded edge of the collar facing to the neck seam.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                            InsertStepLabelHTML("Finish the Tab", sBodyText)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("On the inside of the garment, slip stitch each placket along its folded edge over the stitching line.", sBodyText)
                            ' Genders 1 and 3 lap the left placket over the right. Every other
                            ' value falls to Case Else and gets the right-over-left wording. The
                            ' tab collar below repeats this block, so the two must change
                            ' together.
                            Select Case udtStyle.Gender
                                Case 1, 3 'MAN or Boy
                                    AppendNumberedListItemHTML("On the outside of the garment, lap the LEFT placket over the RIGHT placket and push the bottom raw edges of the RIGHT placket to the inside of the garment.", sBodyText)
                                    AppendNumberedListItemHTML("Pull the garment out of the way and match the bottom raw edges of the RIGHT placket with the remaining raw edge of the placket opening.", sBodyText)
                                    AppendNumberedListItemHTML("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                    AppendNumberedListItemHTML("On the outside of the garment, fold the bottom raw edges of the LEFT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                                    AppendNumberedListItemHTML("Press the plackets carefully and top stitch, if desired.", sBodyText)
                                Case Else
                                    AppendNumberedListItemHTML("On the outside of the garment, lap the RIGHT placket over the LEFT placket and push the bottom raw edges of the LEFT placket to the inside of the garment.", sBodyText)
                                    AppendNumberedListItemHTML("Pull the garment out of the way and match the bottom raw edges of the LEFT placket with the remaining raw edge of the placket opening.", sBodyText)
                                    AppendNumberedListItemHTML("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                    AppendNumberedListItemHTML("On the outside of the garment, fold the bottom raw edges of the RIGHT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                                    AppendNumberedListItemHTML("Press the plackets carefully and top stitch, if desired.", sBodyText)
                            End Select
                            EndNumberedListRowHTML(sBodyText)
                        ' Uses the same placket, attaching and finishing rows as the Henley,
                        ' except that a collar-making row comes first instead of a binding row.
                        ' The practice note is placed before any label.
                        Case 10 'Tab collar
                            InsertGSNoteHTML("If you have not sewn the tab collar before, we highly recommend that you practice on scrap fabric first.", sBodyText)
                            InsertStepLabelHTML("Make the Collar", sBodyText)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing, if desired.  If using ribbing for collar, omit this step.", sBodyText)
                            AppendNumberedListItemHTML("Turn under neck edge of the collar facing along the seam line and press.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open. Trim and clip the seam.  Cut corners diagonally.", sBodyText)
                            AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                            AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                            InsertStepLabelHTML("Stitch the Tab", sBodyText)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the placket opening at the center front of the garment.", sBodyText)
                            AppendNumberedListItemHTML("Clip diagonally into each corner to the staystitching.", sBodyText)
                            AppendNumberedListItemHTML("Baste or iron on interfacing on one half of the each placket.  If using iron on interfacing, trim the seam allowances prior to application.", sBodyText)
                            AppendNumberedListItemHTML("With WRONG sides together, fold under one long edge of each placket and press.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin each placket to the placket opening matching the seam lines with the staystitching.", sBodyText)
                            AppendNumberedListItemHTML("Stitch in place just to the bottom seam line of the placket and back stitch.", sBodyText)
                            AppendNumberedListItemHTML("Trim the seam allowances carefully and press all seam allowances of both plackets toward the center front.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                            InsertStepLabelHTML("Attach the Collar", sBodyText)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and marking symbols.  Clip the garment neck seam where needed. The center front edge of the collar will end at the center of each placket.  Be sure to keep the fold edge of the collar facing free of the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("Fold each tab section back on itself along the placket fold line and over the collar RIGHT SIDES together.  The folded edge of each placket should line along the staystitching of the placket opening.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the collar along the neck seam and across each tab section.", sBodyText)
                            AppendNumberedListItemHTML("Trim and grade the neck seam allowances.", sBodyText)
                            AppendNumberedListItemHTML("Turn the plackets right side out and press along the neck edge.", sBodyText)
                            AppendNumberedListItemHTML("Slip stitch the folded edge of the collar facing to the neck seam.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                            InsertStepLabelHTML("Finish the Tab", sBodyText)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("On the inside of the garment, slip stitch each placket along its folded edge over the stitching line.", sBodyText)
                            ' Same gender split as the Henley block: 1 and 3 lap left over right,
                            ' everything else right over left.
                            Select Case udtStyle.Gender
                                Case 1, 3 'MAN or Boy
                                    AppendNumberedListItemHTML("On the outside of the garment, lap the LEFT placket over the RIGHT placket and push the bottom raw edges of the RIGHT placket to the inside of the garment.", sBodyText)
                                    AppendNumberedListItemHTML("Pull the garment out of the way and match the bottom raw edges of the RIGHT placket with the remaining raw edge of the placket opening.", sBodyText)
                                    AppendNumberedListItemHTML("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                    AppendNumberedListItemHTML("On the outside of the garment, fold the bottom raw edges of the LEFT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                                    AppendNumberedListItemHTML("Press the plackets carefully and top stitch, if desired.", sBodyText)
                                Case Else
                                    AppendNumberedListItemHTML("On the outside of the garment, lap the RIGHT placket over the LEFT placket and push the bottom raw edges of the LEFT placket to the inside of the garment.", sBodyText)
                                    AppendNumberedListItemHTML("Pull the garment out of the way and match the bottom raw edges of the LEFT placket with the remaining raw edge of the placket opening.", sBodyText)
                                    AppendNumberedListItemHTML("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                    AppendNumberedListItemHTML("On the outside of the garment, fold the bottom raw edges of the RIGHT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                                    AppendNumberedListItemHTML("Press the plackets carefully and top stitch, if desired.", sBodyText)
                            End Select
                            EndNumberedListRowHTML(sBodyText)
                        ' Single-layer hood: the sections are joined, drawstring openings are
                        ' made, the casing is formed by a double fold, and then the hood is
                        ' stitched to the neck seam and its allowances are held down.
                        Case 12 'Hooded Collar
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the neck seam along the seam line.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the two hood sections along the center back and over head seam.", sBodyText)
                            AppendNumberedListItemHTML("Apply any desired seam finish and press.", sBodyText)
                            AppendNumberedListItemHTML("Make worked buttonholes or apply grommets at circle markings for drawstring openings.", sBodyText)
                            AppendNumberedListItemHTML("Open the hood out and press the seam allowance along the front edge that goes around the head to the inside WRONG sides together.", sBodyText)
                            AppendNumberedListItemHTML("Press under the front edge again along the foldline to create the drawstring casing.  Stitch close to the folded edge.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin the hood to the neck seam matching the rectangle markings with the shoulder seams and the center front and center backs.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the hood to the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the hood up and the seam allowances down.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                        ' Lined hood with an optional visor. The visor is basted to the hood
                        ' before the lining is stitched on, so it ends up caught between the two
                        ' layers.
                        Case 27 'Hooded Lining Collar (add epaulets)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Staystitch the neck seam along the seam line.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the hood center sections to the left and RIGHT SIDES of the hood.", sBodyText)
                            AppendNumberedListItemHTML("Repeat for hood lining.", sBodyText)
                            AppendNumberedListItemHTML("Attach grommets or buttonholes in the lining where marked for the drawstring.", sBodyText)
                            AppendNumberedListItemHTML("Apply any desired seam finish and press.", sBodyText)
                            AppendNumberedListItemHTML("Open the hood out and press the seam allowance along the front edge that goes around the head to the inside WRONG sides together.", sBodyText)
                            AppendNumberedListItemHTML("Apply interfacing to the optional visor.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together stitch the visor to the visor facing.", sBodyText)
                            AppendNumberedListItemHTML("Trim and clip the seam allowances.  Turn right side out and press.", sBodyText)
                            AppendNumberedListItemHTML("Baste the visor to the hood matching the marking symbols.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin the hood lining to the hood matching the marking symbols.", sBodyText)
                            AppendNumberedListItemHTML("Stitch around the lining leaving the neck edge open.", sBodyText)
                            AppendNumberedListItemHTML("Stitch around the hood opening to create the drawstring casing.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the hood to the neck seam.", sBodyText)
                            AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the hood up and the seam allowances down.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                        ' The V-neck list is close to that of styles 4 and 6, but the pinning item
                        ' addresses a single collar and the staystitching item covers a center
                        ' front cut on the fold.
                        Case 14 'V-Neck Collar
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            'If center front is cut on the fold, then it is impossible to put diamond markings over
                            'the center front. The diamonds on the pattern apply to both left and right posts. I realized
                            'when checking the manual that the staystitch is begun at the center front and extends to 3/16"
                            'of the right post elsewhere. THIS is the correct position to draw the marks, not above but BELOW
                            'Therefore, the center front line extends above the diamond to the mark 3/16" from the right post.
                            'It is therefore impossible to effectively use the center front as a marker when seaming the collar.
                            'Only the shoulder.
                            AppendNumberedListItemHTML("Staystitch the neck seam along the seam line.  If the center front seam is cut on the fold, clip to the staystitching at the point of the vee.", sBodyText)
                            ' From here the items follow the same order as the style 4 and 6 list.
                            AppendNumberedListItemHTML("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                            AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                            AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                            AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and the rectangle markings to the garment shoulder seams.  Clip the garment neck seam where needed.", sBodyText)
                            AppendNumberedListItemHTML("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                    End Select
                    ' Pictures are added only after the list row is closed, so they come after
                    ' this step's text. Routes that left the routine earlier never reach this
                    ' call.
                    NoFacingCollarPics()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Writes a separate Neckline Binding step and its two pictures. The title is fixed, but one
    ''' item names the collar through the lowercased style text, so udtStyleText must already hold
    ''' the chosen collar.
    ''' </summary>
    Friend Sub SewNoFacingCollarBinding(ByRef sBodyText As String)
        ' The closure abbreviation is fetched here so that this routine does not depend on
        ' NoFacingCollarPics having run first.
        sFClosure = GetGSFrontClosureAbbr()
        ' Raised once for this step, before the divider and title are written, in the same order
        ' as the other titled steps.
        giStepCounter += 1
        sStepTitle = "Neckline Binding"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' For closures 0 and 7 the binding is joined into a closed loop at its short ends and then
        ' folded lengthwise. Every other closure is folded lengthwise first, with each short end
        ' stitched shut, which leaves two finished ends.
        Select Case udtStyle.UClosure
            Case 0, 7 'No Closure
                AppendNumberedListItemHTML("With RIGHT SIDES together, fold the binding in half and stitch the short ends together.", sBodyText)
                AppendNumberedListItemHTML("Trim the seams and press open.", sBodyText)
                AppendNumberedListItemHTML("With WRONG sides together, fold the neckline binding in half lengthwise matching the long raw edges and press.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("With RIGHT SIDES together, fold the binding in half lengthwise and stitch both short ends.", sBodyText)
                AppendNumberedListItemHTML("Trim the seams, press open, and turn the binding right side out and press.", sBodyText)
        End Select
        ' The collar name comes from the lowercased style text, so a text such as Mandarin Banded
        ' reads over the mandarin banded collar.
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline binding to the neckline over the " & LCase(udtStyleText.CollarStyle) & " collar and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances clipping the curves, if necessary.", sBodyText)
        AppendNumberedListItemHTML("Turn the binding to the inside and press.", sBodyText)
        AppendNumberedListItemHTML("The binding can be slip stitched, blind stitched or top stitched, as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The first picture uses the same 0 and 7 split as the list, so the drawing matches the
        ' steps above it: MakeNCBindingCollar for those closures and MakeBindingCollar for the
        ' rest.
        Select Case udtStyle.UClosure
            Case 0, 7
                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNCBindingCollar.png"
            Case Else
                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBindingCollar.png"
        End Select

        ' The caption is empty, and the image call is not given sBodyText.
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        ' The closure abbreviation is both the folder and the file-name prefix, so a new closure
        ' needs a folder and a BindingCollar file that both use that abbreviation. GuideSheets is
        ' joined without a separator, so it must already end with one.
        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "BindingCollar.png"
        ' Unlike the sequences in NoFacingCollarPics, no divider is inserted between these two
        ' pictures.
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Writes the crossover collar step. The collar is stitched everywhere except a short stretch
    ''' either side of the neck point, then the left side is lapped over the right and the stitching
    ''' is finished from the inside.
    ''' </summary>
    Friend Sub SewCrossoverCollar(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Crossover Collar"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Only styles 23 and 0 get the staystitch item. When NoFacingCollarGuideSheet calls this
        ' routine the style is 25, so on that path the list starts at folding the collar.
        If udtStyle.CollarStyle = 23 Or udtStyle.CollarStyle = 0 Then
            AppendNumberedListItemHTML("Staystitch the neckline seam.", sBodyText)
        End If
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, press open, and turn the binding right side out and press.", sBodyText)
        ' The length left unstitched before the neck point is spliced in from
        ' SetUnitTextPositions, which is given two measurement strings, in the same way as the bow
        ' tie gathering distance.
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline binding to the neckline " &
                                   "and stitch the back and left and right sides of the collar to within " & SetUnitTextPositions("2", "5") & " of the neck point.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Press the collar up and the seam allowances down.", sBodyText)
        AppendNumberedListItemHTML("Pin the left side over the right side at the point.", sBodyText)
        AppendNumberedListItemHTML("On the inside, finish stitching the collar pivoting at the point.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The first picture is the general make-binding picture; the second always comes from the
        ' NC folder, so neither depends on sFClosure.
        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBindingCollar.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NCCrossoverCollar.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Places the staystitching and collar pictures for the step just written. File names are built
    ''' from the collar name, the closure abbreviation and, in some cases, whether the closure is 0
    ''' or 7. The picture set is chosen first by front neckline 5 and then by collar style.
    ''' </summary>
    Friend Sub NoFacingCollarPics()
        Dim sNeckAbbr As String = GetGSFNeckAbbr()
        'This will be different because there is no center line or left and right posts or diamonds
        'so they have a slightly different pic
        sFClosure = GetGSFrontClosureAbbr()
        ' Style 100 maps to BowTie and every other style uses the style text without spaces, so
        ' the picture files for a style must be named the same way.
        Select Case udtStyle.CollarStyle
            Case 100
                sCollarStyle = "BowTie"
            Case Else
                sCollarStyle = Replace(udtStyleText.CollarStyle, Space(1), "")
        End Select
        Select Case udtStyle.CollarStyle
            ' Styles 11, 23 and 24 get no staystitching picture; the lists for 11 and 24 also have
            ' no staystitching item.
            Case 11, 23, 24
            Case Else
                PlaceStaystitching()
        End Select
        'now add the images
        'New as of 4/12/25: Open neck collars sewn with a/l open neck closures don't use the NC pics. It should now appear the same as v-neck
        'neckline.
        Select Case udtStyle.FNeckline
            ' Front neckline 5 uses the VNeck picture set. Only styles 4, 6, 8, 14, 11 and 100
            ' have pictures there; any other style adds none on this neckline.
            Case 5
                Select Case udtStyle.CollarStyle
                    Case 4, 6, 8, 14
                        ' With collar name N and closure abbreviation A, the pair is
                        ' MAKE\MakeNCollar.png on the left and A\AVNeckNCollar.png on the right.
                        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure &
                        "VNeck" & sCollarStyle & "Collar.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                    Case 11, 100
                        ' For styles 11 and 100 the make picture switches to the MakeNC variant
                        ' when the closure is 0 or 7, the same values that choose the loop binding
                        ' elsewhere.
                        Select Case udtStyle.UClosure
                            Case 0, 7 'No Closure
                                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                            Case Else
                                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        End Select
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure &
                        "VNeck" & sCollarStyle & "Collar.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                End Select
            ' Every other front neckline. Styles not listed below, such as 14 here, add no
            ' pictures.
            Case Else
                Select Case udtStyle.CollarStyle
                    ' Bow tie pictures are stacked one above the other with a divider, not shown
                    ' side by side, and the second one has no VNeck part in its name.
                    Case 100
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                    ' These styles get the make picture and the closure picture side by side, with
                    ' no closure 0 or 7 variant.
                    Case 3, 4, 6, 8, 12, 29, 30
                        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                    ' Tab and Henley collars get the make picture and then three numbered step
                    ' pictures from the NC folder. None of them depends on the closure.
                    Case 10, 28
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar1.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar2.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar3.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")

                    ' Styles 5 and 9 pick MakeNC for closures 0 and 7 and Make otherwise, then
                    ' stack the closure picture below a divider.
                    Case 5, 9
                        Select Case udtStyle.UClosure
                            Case 0, 7 'No Closure
                                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                            Case Else
                                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        End Select
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                    ' Style 11 follows the same closure split and layout as 5 and 9 under its own
                    ' Case.
                    Case 11
                        Select Case udtStyle.UClosure
                            Case 0, 7 'No Closure
                                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                            Case Else
                                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        End Select
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                    ' Style 24 always uses the MakeNC picture and the NC folder, whatever the
                    ' closure.
                    Case 24
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                    ' The lined hood has two make pictures, numbered 1 and 2, followed by the
                    ' closure picture, each separated by a divider.
                    Case 27
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar1.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar2.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                End Select
        End Select
    End Sub
End Module
