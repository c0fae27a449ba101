''' <summary>
''' Builds the HTML sewing instructions for a jumpsuit's center seams, sideseams, inseam and sleeve
''' finishing by appending text to a string the caller passes ByRef. Most steps follow the same
''' order: advance the shared global step counter, insert an image divider, write a step title, then
''' emit one or more label-and-numbered-list blocks. Which blocks are written depends on style
''' settings (closure abbreviations, style name, closure code, zipper type, sleeve and lining
''' values). In each block, CreateNumberedListRowHTML opens a row that the items are appended to,
''' and EndNumberedListRowHTML closes it. The module fields hold the title, the closure
''' abbreviations and the column span shared by every block, and picture routines are called after
''' the text of a step.
''' </summary>
Module modGSJumpsuits
	''' <summary>
	''' Holds the title of the step being written. Each sub overwrites it just before passing it to
	''' InsertStepTitleHTML, so it only ever holds the most recent step's title.
	''' </summary>
	Private sStepTitle As String
	''' <summary>
	''' Front closure abbreviation, cached by SewJumpsuitCenterSeams and compared against "ZIP",
	''' "SNG" and "NC" to choose which center front text to write.
	''' </summary>
	Private sFClosure As String
	''' <summary>
	''' Back closure abbreviation, read together with the front one and tested against the same
	''' three abbreviations for the center back text.
	''' </summary>
	Private sBClosure As String
    ''' <summary>
    ''' Column span passed as text to every CreateNumberedListRowHTML call in this module, so all
    ''' instruction rows share one width.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
	
	'UPGRADE_NOTE: ByRef is newly converted.
	Friend Sub SewJumpsuitCenterSeams(ByRef sBodyText As String)
		'modVersion5:  Sticth from crotch to neckline
		'            combined zipper and button center seam into one sub and used one numbering routine
		'            added shortening zipper to the front and back
		'            all others (zip/nc, nc/zip) and sng/zip) combined into one sewing routine
		
        If gbSmallPatterns Then
            ' Small-pattern builds hand the whole step to the other routine and return before this
            ' sub touches the step counter or title, so that routine is responsible for both.
            SewWTDJumpsuitCenterSeams(sBodyText)
            Exit Sub
        End If

        'get the closure types from the style properties (udtStyle.UClosure)
		sFClosure = GetGSFrontClosureAbbr
		sBClosure = GetGSBackClosureAbbr
		
		'step 1
		giStepCounter = giStepCounter + 1
		sStepTitle = "Center Seams"
		Call InsertImageDivider()
		Call InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then DollsConstructionNotes("Jumpsuit Center Seams", sBodyText)
		
		' When front and back are both zipped, a single combined list covers both seams and ends
		' with a "repeat for the center back" item instead of a second list.
		If sFClosure = "ZIP" And sBClosure = "ZIP" Then
            ' Only zipper types 0 and 1 produce text here. For any other zipper type nothing is
            ' written under the title, but the pictures below are still added.
            Select Case udtSetting.ZipperType
                Case 0, 1
                    InsertStepLabelHTML("Center Front  and Center Back Seams", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Mark the location for the zipper on the center seams.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the center seam along the seamline from the crotch point to the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Baste the center seam line from the zipper marking to the neckline.", sBodyText)
                    AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                    AppendNumberedListItemHTML("Repeat the above steps for the center back seam.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
            End Select
			' Pictures are added after the combined zipper list, whatever the zipper type.
			Call JumpsuitUpperCenterSeamsPics()
			
		ElseIf sFClosure = "SNG" And sBClosure = "SNG" Then
			Call InsertStepLabelHTML("Center Front  and Center Back Seams", sBodyText)
			Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
			Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam along the seamline from the crotch point to the button placket.", sBodyText)
			Call AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the button placket.", sBodyText)
			Call AppendNumberedListItemHTML("Repeat the above steps for the center back seam.", sBodyText)
			Call EndNumberedListRowHTML(sBodyText)
			Call JumpsuitUpperCenterSeamsPics()
			
		Else
			' A zipped front is written only for zipper types 0 and 1, the same as the combined
			' case.
			If sFClosure = "ZIP" Then
                Select Case udtSetting.ZipperType
                    Case 0, 1
                        Call InsertStepLabelHTML("Center Front  Seam", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam along the seamline from the crotch point to the zipper marking.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the center front seam line from the zipper marking to the neckline.", sBodyText)
                        Call AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
                        Call AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                End Select
			End If
			' A buttoned front here means the back is not buttoned, because both-buttoned went to
			' the branch above.
			If sFClosure = "SNG" Then
				Call InsertStepLabelHTML("Center Front Seam", sBodyText)
				Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
				Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam along the seamline from the crotch point to the button placket.", sBodyText)
				Call AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the button placket.", sBodyText)
				Call EndNumberedListRowHTML(sBodyText)
			End If
			' With no front closure, the center front seam is stitched all the way to the neckline
			' and finished.
			If sFClosure = "NC" Then
				Call InsertStepLabelHTML("Center Front Seam", sBodyText)
				Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
				Call AppendNumberedListItemHTML("With RIGHT sides together, stitch along the center front seamline from the crotch point to the neckline.", sBodyText)
				Call AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
				Call AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
				Call EndNumberedListRowHTML(sBodyText)
			End If
			' The back zipper text mirrors the front zipper list and uses the same zipper-type
			' filter.
			If sBClosure = "ZIP" Then
                Select Case udtSetting.ZipperType
                    Case 0, 1
                        Call InsertStepLabelHTML("Center Back Seam", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam along the seamline from the crotch point to the zipper marking.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the neckline.", sBodyText)
                        Call AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
                        Call AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                End Select
			End If
			' A buttoned back reaching this branch means the front is not buttoned. The inner test
			' adds a front seam stitched to the neckline only when the front abbreviation is
			' something other than ZIP or NC, because those two already wrote their front block
			' above.
			If sBClosure = "SNG" Then
				If sFClosure <> "ZIP" And sFClosure <> "NC" Then
					Call InsertStepLabelHTML("Center Front Seam", sBodyText)
					Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
					Call AppendNumberedListItemHTML("With RIGHT sides together, stitch along the center front seamline from the crotch point to the neckline.", sBodyText)
					Call AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
					Call AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
					Call EndNumberedListRowHTML(sBodyText)
				End If
				Call InsertStepLabelHTML("Center Back Seam", sBodyText)
				Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
				Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam along the seamline from the crotch point to the button placket.", sBodyText)
				Call AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the button placket.", sBodyText)
				Call EndNumberedListRowHTML(sBodyText)
			End If
			' With no back closure, the back seam runs from crotch to neckline.
			If sBClosure = "NC" Then
				Call InsertStepLabelHTML("Center Back Seam", sBodyText)
				Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
				Call AppendNumberedListItemHTML("With RIGHT sides together, stitch along the center back seamline from the crotch point to the neckline.", sBodyText)
				Call AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
				Call AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
				Call EndNumberedListRowHTML(sBodyText)
			End If
			' A single picture call follows all of the separate front and back blocks.
			Call JumpsuitUpperCenterSeamsPics()
		End If
	End Sub
	
	'UPGRADE_NOTE: ByRef is newly converted.
    Friend Sub SewJumpsuitSideseams(ByRef sBodyText As String)
        '   these seams are sewn before the sleeve

        Dim f As Boolean
        ' f is always True and is used only as the second Case value in the gbShirtSleeve Select
        ' below, which makes that Select a plain two-way Boolean branch.
        f = True

        giStepCounter = giStepCounter + 1
        ' One title covers both the sideseam and inseam blocks written below. Each branch emits
        ' its own inseam list under a "Sew Inseam" label.
        sStepTitle = "Sew Sideseams and Inseam"
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The style name is checked first. Only styles not named here fall through to the closure
        ' code and the sleeve flag.
        Select Case udtStyleText.UStyle

            Case "Criss Cross"

                Call InsertStepLabelHTML("Sew Sideseams", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                If udtStyle.FDarts = 100 Then Call AppendNumberedListItemHTML("Baste two rows of ease stitches between the ease stitch markings (small empty circles) on each sideseam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT sides together, lap the right front over the left front and pin the front and back together at the sideseams.", sBodyText)
                If udtStyle.FDarts = 100 Then Call AppendNumberedListItemHTML("Pull up the basting stitches to gather the front sideseam to match the back sideseams at the armhole and waist. Pin the sideseams together distributing the fullness evenly.", sBodyText)
                ' For this style the seam stops at the armhole, and the front is lapped right over
                ' left before pinning.
                Call AppendNumberedListItemHTML("Stitch the right and left sideseams from the pants hemline to the armhole.", sBodyText)
                Call AppendNumberedListItemHTML("Trim the seam allowances and apply any desired seam finish.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)

                Call InsertStepLabelHTML("Sew Inseam", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                Call AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)

            ' These styles sew the side and sleeve underarm as one seam, from the pants hem to the
            ' sleeve hem.
            Case "Dolman", "Kimono"

                Call InsertStepLabelHTML("Sew Sideseams", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch along the seamline from the pants hemline to the sleeve hem.", sBodyText)
                Call AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                Call AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)

                Call InsertStepLabelHTML("Sew Inseam", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                Call AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)

            ' Same text as the Dolman/Kimono case: a continuous side/sleeve seam.
            Case "Raglan", "Peasant", "Warm Up"

                Call InsertStepLabelHTML("Sew Sideseams", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch along the seamline from the pants hemline to the sleeve hem.", sBodyText)
                Call AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                Call AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)

                Call InsertStepLabelHTML("Sew Inseam", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                Call AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)

            Case Else
                ' Closure code 7 gets a note to sew only the right sideseam before the zipper. The
                ' left sideseam text then depends on the zipper type.
                Select Case udtStyle.UClosure

                Case 7
                    'just sew the right sideseams and insert the zipper before sewing the left sideseam
                    Call InsertGSNoteHTML("Make the RIGHT sideseam as described and insert the zipper prior to sewing the LEFT sideseam.", sBodyText)
                    Select Case udtSetting.ZipperType
                        ' Zipper type 2: only the right sideseam is stitched, and the left is left
                        ' fully open for the zipper.
                        Case 2
                            ' lapped zipper
                            Call InsertStepLabelHTML("Sew Sideseams", sBodyText)
                            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                            Call AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                            Call AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                            Call EndNumberedListRowHTML(sBodyText)

                            Call InsertStepLabelHTML("Sew Inseam", sBodyText)
                            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                            Call AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                            Call AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                            Call EndNumberedListRowHTML(sBodyText)
                        ' Zipper type 3: the right sideseam is stitched and the whole left
                        ' sideseam is basted from hem to armhole.
                        Case 3
                            ' concannon zipper
                            Call InsertStepLabelHTML("Sew Sideseams", sBodyText)
                            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the pants hemline to the armhole.", sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, BASTE the front to the back along the LEFT sideseam from the pants hemline to the armhole.", sBodyText)
                            Call AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                            Call AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                            Call EndNumberedListRowHTML(sBodyText)

                            Call InsertStepLabelHTML("Sew Inseam", sBodyText)
                            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                            Call AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                            Call AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                            Call EndNumberedListRowHTML(sBodyText)

                        ' Any other zipper type: the left sideseam is stitched up to the zipper
                        ' marking and basted above it.
                        Case Else
                            Call InsertStepLabelHTML("Sew Sideseams", sBodyText)
                            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the pants hemline to the armhole.", sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the LEFT sideseam from the pants hemline to the zipper marking.", sBodyText)
                            Call AppendNumberedListItemHTML("Baste the LEFT sideseam from the zipper marking to the armhole.", sBodyText)
                            Call AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                            Call AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                            Call EndNumberedListRowHTML(sBodyText)

                            Call InsertStepLabelHTML("Sew Inseam", sBodyText)
                            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                            Call AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                            Call AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                            Call EndNumberedListRowHTML(sBodyText)
                    End Select

                Case Else
                    ' Without a shirt sleeve the sideseam ends at the armhole. With one (Case f,
                    ' i.e. True) it continues along the sleeve underarm to the sleeve hem.
                    Select Case gbShirtSleeve
                        Case False
                            Call InsertStepLabelHTML("Sew Sideseams", sBodyText)
                            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at sideseams matching marking symbols.", sBodyText)
                            Call AppendNumberedListItemHTML("Stitch along the seamline from the hem to the armhole.", sBodyText)
                            Call AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                            Call AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                            Call EndNumberedListRowHTML(sBodyText)

                            Call InsertStepLabelHTML("Sew Inseam", sBodyText)
                            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                            Call AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                            Call AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                            Call EndNumberedListRowHTML(sBodyText)

                        Case f
                            Call InsertStepLabelHTML("Sew Sideseams", sBodyText)
                            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                            Call AppendNumberedListItemHTML("Stitch along the seamline from the hem to the sleeve hem.", sBodyText)
                            Call AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                            Call AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                            Call EndNumberedListRowHTML(sBodyText)

                            Call InsertStepLabelHTML("Sew Inseam", sBodyText)
                            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                            Call AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                            Call AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                            Call EndNumberedListRowHTML(sBodyText)
                    End Select
            End Select

        End Select

        ' Lining value 2 adds a lining sideseam block after whichever body block was chosen, for
        ' any style. Its left seam is stitched only to the zipper marking and pressed under above
        ' it.
        If udtStyle.Lining = 2 Then
            Call InsertStepLabelHTML("Stitch Lining Sideseams", sBodyText)
            Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            Call AppendNumberedListItemHTML("Mark the location for the side zipper on the front and back LEFT sideseam of the lining.", sBodyText)
            Call AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK lining at sideseams matching marking symbols and hiplines.", sBodyText)
            Call AppendNumberedListItemHTML("Stitch along the LEFT seamline from the hem to the zipper marking.", sBodyText)
            Call AppendNumberedListItemHTML("Press under the raw edges from the zipper marking to the armhole.", sBodyText)
            Call AppendNumberedListItemHTML("Stitch along the seamline from the hem to the armhole on the RIGHT sideseam.", sBodyText)
            Call AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
            Call AppendNumberedListItemHTML("Press the sideseams.", sBodyText)
            Call EndNumberedListRowHTML(sBodyText)
        End If

        ' Pictures follow all sideseam, inseam and lining text and come before any sleeve steps.
        Call UpperSideseamPics()


        ' Sleeve finishing is written here, after the sideseams, and the sleeve style chooses the
        ' sequence.
        Select Case udtStyle.SleeveStyle
            Case 12
                ' For style 12, hem shapes 5, 6 and 7 get a facing only. The other hem shapes get
                ' the same hem/placket/cuff sequence as the styles below.
                Select Case udtStyle.SleeveHemShape
                    Case 5, 6, 7
                        Call SewSleeveHemFacing(sBodyText)
                    Case Else
                        ' The order is hem shape when there is no cuff, then a placket when there
                        ' is a cuff or placket, then cuffs. For example, SleeveCuff 1 and
                        ' SleevePlacket 0 give placket then cuffs and no hem shape.
                        If udtStyle.SleeveCuff = 0 Then
                            Call SewSleeveHemShape(sBodyText)
                        End If
                        If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
                            Call SewSleevePlacket(sBodyText)
                        End If
                        If udtStyle.SleeveCuff > 0 Then
                            Call SewSleeveCuffs(sBodyText)
                        End If
                End Select

            ' These styles always use the hem/placket/cuff sequence, with no hem-shape facing
            ' check.
            Case 11, 13, 16, 100
                If udtStyle.SleeveCuff = 0 Then
                    Call SewSleeveHemShape(sBodyText)
                End If
                If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
                    Call SewSleevePlacket(sBodyText)
                End If
                If udtStyle.SleeveCuff > 0 Then Call SewSleeveCuffs(sBodyText)

            Case Else
                'short sleeve style
                If gbShirtSleeve And udtStyle.SleeveStyle > 0 Then
                    If udtStyle.SleeveCuff = 0 Then
                        Call SewSleeveHemShape(sBodyText)
                    End If
                    If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
                        Call SewSleevePlacket(sBodyText)
                    End If
                    If udtStyle.SleeveCuff > 0 Then Call SewSleeveCuffs(sBodyText)
                End If
        End Select

    End Sub
	
	'UPGRADE_NOTE: ByRef is newly converted.
    Friend Sub SewJumpsuitInseam(ByRef sBodyText As String)

        ' This inseam step has its own number and title. Its three items match the inseam list
        ' that every SewJumpsuitSideseams branch also writes.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Inseam"
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' No step label is written here, so the list follows the step title directly.
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
        Call AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

End Module
