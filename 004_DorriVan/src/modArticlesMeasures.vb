Option Strict Off
Option Explicit On

''' <summary>
''' Builds the measurement help articles as HTML text. Each entry point takes the article body ByRef
''' and passes it to the heading, row, list, note and image helpers in turn, so the article is built
''' in call order. sImageName is only scratch: each use assigns it just before the image call, so
''' nothing depends on its earlier content.
''' </summary>
Module modArticlesMeasures
	' To insert Articles about Measurements

	Private sImageName As String

	''' <summary>
	''' This is read once, when the module is first used, so gsSystemPath must already hold its
	''' final value by then; later changes to gsSystemPath are not seen here. The literal starts
	''' with a backslash, so gsSystemPath is expected to have no trailing backslash. For example,
	''' "C:\PM" gives "C:\PM\Help\Images\Articles\", and appending "Measurements\MeasPerson.png"
	''' below gives "C:\PM\Help\Images\Articles\Measurements\MeasPerson.png".
	''' </summary>
	Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\Articles\"
	''' <summary>
	''' This is handed unchanged to every CreateBulletListRowHTML and CreateNumberedListRowHTML call
	''' in the module. Changing it changes every list in every article here.
	''' </summary>
	Private ReadOnly sColSpan As String = "3"

	' Measurements Intro Article for all programs
	Friend Sub MeasuresIntroArticle(ByRef sBodyText As String)
		' The H1 is added first, and every later step goes after it in call order. This method
		' never reads, tests or clears sBodyText, so whatever the caller passes in reaches this
		' helper unchanged. No line here checks gbPrintDoc, so the printed and on-screen intros
		' can differ only through ProgramFlag.
		InsertHelpH1("Introduction to Measurements", sBodyText)
		' The text is an HTML fragment. The doubled quotes are the VB escape for a literal quote
		' inside class="txt-dkredbold". Any <, > or & in new text would be read as markup, so
		' write those as entities.
		InsertHelpRow("To begin the process of creating custom fit patterns, an accurate set of body measurements <span class=""txt-dkredbold"">MUST</span> first be taken.", sBodyText)
		' Every CreateBulletListRowHTML is closed by EndBulletListRowHTML before the next heading,
		' row, note or image. Bullets added between the two belong to that list, so keep the pairs
		' intact when adding or moving items.
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' GetArrowColor is called once per bullet, so each item takes whatever color it returns at
		' that moment.
		AppendBulletItemHTMLArrow(GetArrowColor(), "Measurements <span class=""txt-dkredbold"">MUST</span> be taken according to our instructions for the program to work properly.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "While we do not recommend it, if you have no one to assist you, it is possible to take the required measurements yourself.", sBodyText)
		' The MARKING THE BODY article named in this bullet is built by MarkBodyArticle at the end
		' of this module, where its H1 reads "Marking the Body". The two strings are not linked,
		' so a retitle there has to be carried into this bullet by hand.
		AppendBulletItemHTMLArrow(GetArrowColor(), "Follow the instructions carefully in the <span class=""txt-dkbluebold"">MARKING THE BODY</span> article.", sBodyText)
		' The undergarments point also appears in the opening lists of PMBMeasuresArticle,
		' PMKMeasuresArticle and PMVMeasuresArticle. PMC and PMT leave it out, so a reader who
		' sees the intro and then one of those three articles meets it twice.
		AppendBulletItemHTMLArrow(GetArrowColor(), "To take accurate body measurements and mark the body properly, measurements <span class=""txt-dkredbold"">MUST</span> be taken while wearing the proper undergarments.", sBodyText)
		' Closing the list before the Select Case keeps the flag-dependent notes out of the bullet
		' list, whichever case runs.
		EndBulletListRowHTML(sBodyText)

		' "3 To 5" is inclusive, so flags 1, 3, 4 and 5 get the real-people warnings and flag 2
		' gets the standard-chart note instead. Any other value adds neither, and the article goes
		' straight on to the tape-measure note.
		Select Case udtGlobal.ProgramFlag
			' Select Case runs only the first Case that matches, so no flag can receive both the
			' real-people warnings and the standard-chart note.
			Case 1, 3 To 5
				' The two warnings are added one after the other. The requirement to measure real
				' people always comes before the limit on fitting help.
				InsertHelpNoteHTML("You <span class=""txt-dkredbold"">MUST</span> take body measurements from <span class=""txt-dkbluebold"">REAL</span> people.  The program CANNOT draft patterns for standard or generic measurement charts. These measurements are not taken in the way the program requires.", sBodyText)
				' Both notes sit inside the same Case, so a flag gets the pair together or neither
				' of them.
				InsertHelpNoteHTML("We CANNOT help you with fitting if you do not take measurements from real people.", sBodyText)
			' Flag 2 is also the value for which MarkBodyArticle picks the PMC image prefix. The
			' Child's Play article's Standard Measurement Charts block covers the charts this note
			' mentions.
			Case 2
				' The apostrophe in children's needs no escaping in a VB string literal; only
				' double quotes have to be doubled.
				InsertHelpNoteHTML("Standard measurement charts have been included in this program.  We have specifically developed these charts to work with our children's program.", sBodyText)
		End Select

		' This note is added for every flag, after any edition-specific notes.
		InsertHelpNoteHTML("Double check your measuring tape against a wooden or metal yardstick.  Tape measures can stretch out of shape over time and become inaccurate.", sBodyText)
		' This image is shared by all editions rather than chosen per flag.
		sImageName = sImagePath & "Measurements\MeasPerson.png"
		' PlaceArticleImageBelow takes the body first and the caption last, the reverse of the
		' Insert and Append helpers, which take the body last.
		PlaceArticleImageBelow(sBodyText, sImageName, "Measure a real person")

		' Each block follows the pattern text, image, divider. The divider goes before the next
		' heading so that images stay visually separated.
		InsertHelpImageDivider(sBodyText)
		' Dividers in this method go between blocks, never straight after a heading. The row and
		' image that follow therefore sit directly under this H2.
		InsertHelpH2("Measuring Instructions and Videos", sBodyText)

		' Each of the three blocks under this heading uses the same three steps: one row of text,
		' one image path built from sImagePath, and one PlaceArticleImageBelow call with a
		' caption.
		InsertHelpRow("Illustrated instructions for taking each of the required measurements can be found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		' With gsSystemPath set to "C:\PM", this gives
		' "C:\PM\Help\Images\Articles\Measurements\MeasTaking.png". The file sits directly in
		' Measurements\, not in the women\, men\ or children\ folders used by the edition
		' articles.
		sImageName = sImagePath & "Measurements\MeasTaking.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Instructions")

		' This divider separates the MeasTaking screenshot from the PDF guide text. Without it,
		' the next row would start directly under the previous image.
		InsertHelpImageDivider(sBodyText)
		' Adobe Reader is named only in the text. Nothing in this method opens, locates or checks
		' for the guide file.
		InsertHelpRow("The <span class=""txt-dkbluebold"">MEASUREMENTS AND FIT GUIDE</span> in PDF format can be found on the <span class=""txt-dkbluebold"">HELP CENTER</span> toolbar.  This guide can be printed in Adobe Reader, if desired.", sBodyText)
		' HelpGuide.png is referenced only here within the module, so renaming it affects just
		' this block of the intro.
		sImageName = sImagePath & "Measurements\HelpGuide.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Guide in PDF Format")

		InsertHelpImageDivider(sBodyText)
		InsertHelpRow("To access <span class=""txt-dkbluebold"">VIDEOS</span> illustrating each measurement and how it is taken as well as marking the body and locating the waistline, click on <span class=""txt-dkbluebold"">HELP</span> on the <span class=""txt-dkbluebold"">HOME</span> screen go to the <span class=""txt-dkbluebold"">VIDEOS</span> tab on the <span class=""txt-dkbluebold"">HELP CENTER</span> screen. Select the desired video from the list to play.", sBodyText)
		' pmvideos.png is written in lower case, unlike MeasTaking.png and HelpGuide.png. Keep the
		' spelling exactly as it stands when moving or renaming the file.
		sImageName = sImagePath & "Measurements\pmvideos.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Videos")

		' The divider comes before the Getting Help H2, so the videos screenshot is separated from
		' the new section in the same way the earlier blocks are separated from each other.
		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Getting Help", sBodyText)
		' This row introduces the Style Summary that the two lists below explain. The photo list
		' comes first because its text has the photos saved with the measurement chart before the
		' summary is sent.
		InsertHelpRow("We are always available to answer your measuring and fit questions. Once you have completed your fitting garments, you can save and send us the Style Summary which will contain your measurements and settings and can include photos of you in your fit garments.", sBodyText)
		' This is the first of two short lists in this section. Both pass sColSpan, like every
		' other list in the module, so they are opened the same way as the intro list above.
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "To add front, back, and side view photos, if you have them, click on Measurements on the <span class=""txt-dkbluebold"">HOME</span> screen and open your measurement chart.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">PHOTOS</span> tab and open each photo and then save your measurement chart.", sBodyText)
		' The list is closed before the row so the row text lands outside it. The next list is
		' then opened fresh below that row.
		EndBulletListRowHTML(sBodyText)
		' This row sits between the two lists as the lead-in to the sending steps. Moving it below
		' the next EndBulletListRowHTML would separate the steps from their lead-in.
		InsertHelpRow("To send us your saved summary, click on <span class=""txt-dkbluebold"">STYLE CATALOG</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' The four sending steps are in the order the reader performs them, from opening the saved
		' style to pressing SEND. The last bullet states the result rather than a step.
		AppendBulletItemHTMLArrow(GetArrowColor(), "Open the saved fit garment style.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Click the <span class=""txt-dkbluebold"">EMAIL</span> button on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> toolbar to open the <span class=""txt-dkbluebold"">SEND SUMMARY</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Complete the information on the <span class=""txt-dkbluebold"">SEND SUMMARY</span> screen and press the <span class=""txt-dkbluebold"">SEND</span> button.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Your summary will be sent to us, and we can then begin to help you on your way to great fit!", sBodyText)
		' Two notes follow this list and come before both screenshots, so the images are the last
		' content in the intro.
		EndBulletListRowHTML(sBodyText)
		InsertHelpNoteHTML("You will need to save and send the summary for each fitting garment separately.", sBodyText)
		' The 24-hour figure is plain text. Nothing in the module computes or checks a response
		' time.
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">We usually respond to email withing a few hours</span>.  If you do not hear from us within 24 hours, we likely did not receive your email.", sBodyText)
		' The last two images are placed with a divider between them and no heading, so only their
		' captions tell them apart.
		sImageName = sImagePath & "Measurements\StyleSummary.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Style Summary on Style Catalog Screen")
		' This is the only divider in the intro that falls between two images. Every other divider
		' here comes before a row or a heading.
		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "Measurements\SendSummary.png"
		' The intro ends on this image with no closing divider. Anything the caller adds after
		' this method returns starts right under the Send Summary screenshot.
		PlaceArticleImageBelow(sBodyText, sImageName, "Send Summary")
	End Sub

	' Taking Measurements Article for PatternMaster Boutique
	Friend Sub PMBMeasuresArticle(ByRef sBodyText As String)
		' This method uses the women\ illustrations. Center front length and front shoulder width
		' appear only here, and only for flag 1. The cup-size text here also differs from the
		' other editions by describing a decrease for the A cup.
		InsertHelpH1("Taking Measurements", sBodyText)
		' The opening row and the six-bullet list below match the ones in PMK and PMV word for
		' word. PMC and PMT use five-bullet versions.
		InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take the measurements from the larger side of the body to make your first fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Make sure to wear proper undergarments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "To test your measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' This DO NOT uses the txt-dkredbold class. The matching row in PMC, PMK, PMT and PMV uses
		' txt-dkbluebold, so this edition styles the warning differently.
		InsertHelpRow("<span class=""txt-dkredbold"">DO NOT</span> agonize over the measurements. Your body measurements are just a place to start the fitting process.", sBodyText)
		InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. Your real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
		' This row points to the MEASUREMENTS screen. The Optional Data section at the end of the
		' method covers a tab on that same screen, but only when gbPrintDoc is off.
		InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)

		' gbPrintDoc leaves out this screen image and its divider. The body illustrations further
		' down are placed in both modes. The same rule holds in each edition method.
		If Not gbPrintDoc Then
			' PMBMeasures.png sits directly in Measurements\, like the other editions' screen
			' images, and not in the women\ folder that holds the body illustrations below.
			sImageName = sImagePath & "Measurements\PMBMeasures.png"
			' "Boutique Measurements" is the only caption in this method that names the edition;
			' the other captions name a measurement.
			PlaceArticleImageBelow(sBodyText, sImageName, "Boutique Measurements")
			InsertHelpImageDivider(sBodyText)
		End If

		' The H2 opens the measurement list. Most measurements after it follow the same pattern:
		' an H3, a bullet list, one women\ image and a divider, in that order.
		InsertHelpH2("Measurements", sBodyText)
		InsertHelpH3("Chest Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
		' The chest-to-waist dart bullet is repeated word for word in the Waist Circumference list
		' below. An edit to one should be made to both.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
		' Only the methods that use women\ images (PMB, PMK and PMV) carry this sideseam and
		' cup-size bullet. The PMC and PMT chest lists stop at two bullets.
		AppendBulletItemHTMLArrow(GetArrowColor(), "Placement of the sideseam at the armhole and waistline will vary depending upon the bust cup size as determined by a comparison of the chest circumference and bra cup size. The side/arm point and side/waist point settings can be used to move the sideseam forward or backward as needed.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' Images under women\ are shared with the Knits and Curves articles and with
		' BraCupArticle. Replacing one file changes every article that uses it.
		sImageName = sImagePath & "Measurements\women\Chest.png"
		' With gsSystemPath "C:\PM", the path passed here is
		' "C:\PM\Help\Images\Articles\Measurements\women\Chest.png".
		PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
		InsertHelpImageDivider(sBodyText)

		' The center front length section is added only when ProgramFlag is 1. Any other flag that
		' reaches this method gets an article that starts its measurements at center back length.
		If udtGlobal.ProgramFlag = 1 Then
			' When this block runs, the H3 order is Chest, Center Front, Center Back. When it is
			' skipped, Center Back follows the chest divider directly.
			InsertHelpH3("Center Front Length", sBodyText)
			CreateBulletListRowHTML(sColSpan, sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Front Length is measured from the base of the neck at the wishbone above the jewel neckline to the natural parallel waistline location.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "Measure between the breasts NOT over a bra shelf.", sBodyText)
			' The 1.5 inch (4 cm) rule stated here is repeated in the Center Back list below and
			' in the PMK, PMT and PMV center back lists. Each copy is its own literal, so changing
			' the figure means editing every copy.
			AppendBulletItemHTMLArrow(GetArrowColor(), "The pit of the neck at center front is always lower than the protruding bone at the top of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Front Length is drafted from the waistline up to the neckline and determines the initial depth of the armhole at the sideseam.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline depth setting will decrease the center front length measurement.", sBodyText)
			' The bust-cup adjustment mentioned here is spelled out in this method's Bra Cup Size
			' list further down: 3/8 inch (1 cm) per cup size, with a decrease for the A cup.
			AppendBulletItemHTMLArrow(GetArrowColor(), "The program also makes an adjustment for bust cup that may increase or decrease the center front length to accommodate the cup size.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Front Length measurement does not affect pants or skirts.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "A tummy bulge above the waist can reduce the difference between the center front and center back lengths.", sBodyText)
			' This rule is mirrored by the last Center Back bullet, which states it from the other
			' side. That mirror bullet is added for every flag, even when this block is skipped.
			AppendBulletItemHTMLArrow(GetArrowColor(), "The program will NOT allow a center front length longer than the center back length.", sBodyText)
			EndBulletListRowHTML(sBodyText)
			sImageName = sImagePath & "Measurements\women\CF.png"
			PlaceArticleImageBelow(sBodyText, sImageName, "Center Front Length")
			' The divider is inside the If, so a skipped block leaves no extra divider behind. The
			' article then keeps a single divider between Chest and Center Back.
			InsertHelpImageDivider(sBodyText)
		End If

		InsertHelpH3("Center Back Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to hold the head erect when taking this measurement. Bending the head forward will increase the measurement artificially.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline depth setting will change this measurement.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The program will NOT allow a center back length shorter than the center front length.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Cb.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
		' This divider is added for every flag. It separates Center Back from whatever comes next:
		' Front Shoulder Width for flag 1, Back Shoulder Width for any other flag.
		InsertHelpImageDivider(sBodyText)

		' This uses the same gate as center front length, so front shoulder width is shown only
		' for flag 1. For other flags, the back shoulder width section below stands without it.
		If udtGlobal.ProgramFlag = 1 Then
			InsertHelpH3("Front Shoulder Width", sBodyText)
			CreateBulletListRowHTML(sColSpan, sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "The Front Shoulder Width is taken from shoulder point to shoulder point straight across the front of the body.", sBodyText)
			' The 0.5 to 2 inch range here is the same range the Back Shoulder Width list gives
			' from the other side. Both bullets should be edited together.
			AppendBulletItemHTMLArrow(GetArrowColor(), "The Front Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) smaller than the Back Shoulder Width.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "People with rounded shoulders will have a larger difference between the two measurements than people with very straight backs.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "People with dowager hump may also have a larger difference between the back and front shoulder widths.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "The front shoulder width will influence the shape of the front armhole.", sBodyText)
			EndBulletListRowHTML(sBodyText)
			sImageName = sImagePath & "Measurements\women\FWidth.png"
			PlaceArticleImageBelow(sBodyText, sImageName, "Front Shoulder Width")
			InsertHelpImageDivider(sBodyText)
		End If

		InsertHelpH3("Back Shoulder Width", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "People with dowager hump may also have a larger difference between the back and front shoulder widths.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width will influence the shape of the back armhole.", sBodyText)
		' This long bullet is repeated in the PMK, PMT and PMV back shoulder lists as separate
		' literals, so a change to its wording has to be made in each.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders And neck with age, muscular development from weight training Or swimming, And weight gain. Weight adds padding to the back shoulders, the back of the neck area And the circumference of the neck.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\BWidth.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
		InsertHelpImageDivider(sBodyText)

		' Neck, Waist, Hip, Crotch, Bicep and Height follow in the same order in PMK and PMV. This
		' lets the three women\ articles be compared section by section.
		InsertHelpH3("Neck Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
		' The 13 inch (33 cm) average appears only in PMB, PMK and PMV. The PMC and PMT neck lists
		' have two bullets without it.
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement will be approximately 13 inches (33 cm) for the average woman.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Neck.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Waist Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference is used for all dresses with waistline seams, blouses, jackets, jumpsuits, and sheaths.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
		' This bullet names the Pant/Skirt Waist Circumference setting, as PMC, PMK and PMV also
		' do. PMT names a Pant Waist Circumference setting instead.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' waist.png and hip.png are lower case in all three image folders this module uses, while
		' the other body images start with a capital. Keep each spelling as it stands when
		' renaming files.
		sImageName = sImagePath & "Measurements\women\waist.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Hip Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\hip.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
		InsertHelpImageDivider(sBodyText)

		' The three crotch length bullets are the same text in all five edition methods, including
		' the bodysuit and swimwear line in PMT.
		InsertHelpH3("Crotch Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\CrotchLength.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bicep Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
		' The greyed-out armhole bullet appears in PMB, PMK and PMV. The PMT bicep list stops
		' after the large-bicep bullet.
		AppendBulletItemHTMLArrow(GetArrowColor(), "As a result, the armhole depth setting may be greyed out to prevent you from making additional armhole depth adjustments that would distort side bust darts.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Bicep.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")
		InsertHelpImageDivider(sBodyText)

		' Height has two bullets here. Only PMC adds a third, about entering total inches or
		' centimeters.
		InsertHelpH3("Height", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Height.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Height")
		InsertHelpImageDivider(sBodyText)

		' The Bra Cup Size section is built from two lists: the cup-size list here and the
		' underbust list under the H4 below. Each list is closed before the next heading.
		InsertHelpH3("Bra Cup Size", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Cup Size is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The center front length will increase 3/8 inch (1 cm) per cup size for C cup and higher and decrease for the A cup.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), " ", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
		' The words "in Boutique" appear only in this copy of the next-largest-size bullet. PMK,
		' PMV and BraCupArticle end the sentence at "F".
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F in Boutique.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' The H4 puts Underbust Measurement one level below the Bra Cup Size H3, so it reads as
		' part of the cup-size section and not as a new measurement.
		InsertHelpH4("Underbust Measurement", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
		' This bullet points to the OPTIONAL DATA tab. When gbPrintDoc is set, the Optional Data
		' section below is left out, so the printed article mentions the tab without that section.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Underbust Measurement can be entered and saved with the chart on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' Here a divider separates the underbust image from the chart. PMK, PMV and BraCupArticle
		' place the two images back to back.
		sImageName = sImagePath & "Measurements\women\UnderBust.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")
		InsertHelpImageDivider(sBodyText)

		' PMB, PMK, PMV and BraCupArticle all use this one chart file, which sits outside the
		' women\ folder.
		sImageName = sImagePath & "Measurements\bracupsizechart.png"
		' With gsSystemPath "C:\PM", this is
		' "C:\PM\Help\Images\Articles\Measurements\bracupsizechart.png", a lower-case name.
		PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")

		' This divider is outside the If, so it is added in both modes. Moving it inside would put
		' the on-screen Optional Data H2 directly under the chart.
		InsertHelpImageDivider(sBodyText)

		' The Optional Data section is left out when gbPrintDoc is set, so the printed article
		' ends with the bra cup chart and its divider.
		If Not gbPrintDoc Then
			' Each edition method repeats an Optional Data block with small text changes.
			' OptionalDataArticle builds a separate, longer version with its own image.
			InsertHelpH2("Optional Data", sBodyText)
			InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
			InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
			CreateBulletListRowHTML(sColSpan, sBodyText)
			' Only PMB's first Optional Data bullet adds "and save it with a measurement chart"
			' and styles MEASUREMENTS. PMC, PMK, PMT and PMV use the shorter plain wording.
			AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data and save it with a measurement chart, click on <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired.", sBodyText)
			EndBulletListRowHTML(sBodyText)
			sImageName = sImagePath & "Measurements\OptionalMeasures.png"
			' When gbPrintDoc is off, the method ends on this image with no divider after it, so
			' the caller's next addition follows the screenshot directly.
			PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")
		End If

	End Sub

	' Taking Measurements Article for PatternMaster Child's Play
	Friend Sub PMCMeasuresArticle(ByRef sBodyText As String)
		' This method uses children\ images and adds the Standard Measurement Charts block, which
		' matches the flag 2 note in MeasuresIntroArticle. It has no bicep or bra cup sections.
		InsertHelpH1("Taking Measurements", sBodyText)
		' The opening follows PMB's, with the first bullet reworded for a child and no
		' undergarments bullet, which gives five bullets instead of six.
		InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If taking measurement on a child, take the measurements from the larger side of the body to make the first fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "To test the measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' This row and the next say "The body measurements" and "The real body measurements" where
		' the other editions say "Your".
		InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements. The body measurements are just a place to start the fitting process.", sBodyText)
		InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. The real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
		InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)

		If Not gbPrintDoc Then
			' With gsSystemPath "C:\PM", the screen image resolves to
			' "C:\PM\Help\Images\Articles\Measurements\PMCMeasures.png".
			sImageName = sImagePath & "Measurements\PMCMeasures.png"
			PlaceArticleImageBelow(sBodyText, sImageName, "Child's Play Measurements")
			InsertHelpImageDivider(sBodyText)
		End If

		' This block is not gated by gbPrintDoc, so it is printed too. Only the screen image above
		' and the Optional Data section below are left out.
		InsertHelpH4("Standard Measurement Charts", sBodyText)
		' This block comes before the Measurements H2, so its H4 follows the intro rows directly
		' and is not nested under an H2 or H3.
		InsertHelpRow("PatternMaster Child's Play ships with standard measurement charts for children, toddlers, and infants.", sBodyText)
		InsertHelpRow("If you are unable to take a complete set of measurements for your child, we recommend the following:", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' The five bullets form a sequence: measure, pick the closest chart, change the height,
		' save, then adjust after fitting. Reordering them changes the steps the reader follows,
		' even though the list is not numbered.
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take your child's chest or hip circumference (whichever is larger) and your child's height.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the standard measurement chart in the list closest to your child's largest circumference.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Change the height to your child's measured height.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Save the chart under your child's name.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Once you make the fit garments, you can make changes to the measurements as needed.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' The note sits after the list and before the chart screenshot, so it appears between the
		' steps and the image.
		InsertHelpNoteHTML("The age in the standard chart closest to your child's measurements <span class=""txt-dkbluebold"">MAY NOT</span> match your child's age.", sBodyText)
		sImageName = sImagePath & "Measurements\PMCStandardCharts.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Childrens Standard Charts")
		InsertHelpImageDivider(sBodyText)

		' After this H2, PMC has eight sections: Chest, Center Back, Back Shoulder Width, Neck,
		' Waist, Hip, Crotch and Height. Each is an H3 with a list, a children\ image and a
		' divider.
		InsertHelpH2("Measurements", sBodyText)
		InsertHelpH3("Chest Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' With gsSystemPath "C:\PM", this resolves to
		' "C:\PM\Help\Images\Articles\Measurements\children\Chest.png". Every body image in this
		' method comes from children\.
		sImageName = sImagePath & "Measurements\children\Chest.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Center Back Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' This center back list has five bullets. It leaves out the center-front comparison bullet
		' that PMB, PMK, PMT and PMV include.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to hold the head erect when taking this measurement. Bending the head forward will increase the measurement artificially.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline depth setting will change this measurement.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\children\Cb.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Back Shoulder Width", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
		' This bullet names the Marking the Body Locations instructions, where the other editions
		' just say "as previously described".
		AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described in Marking the Body Locations.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width will influence the shape of the back armhole.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\children\BWidth.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Neck Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\children\Neck.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Waist Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
		' The waist list has six bullets. It drops the two dart bullets that PMB, PMK and PMV
		' carry, and it says "all garments with waistline seams" instead of naming garment types.
		AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference is used for all garments with waistline seams.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\children\waist.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Hip Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\children\hip.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Crotch Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\children\CrotchLength.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Height", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
		' This bullet about entering total inches or centimeters appears only in the Child's Play
		' height list.
		AppendBulletItemHTMLArrow(GetArrowColor(), "Height should be entered as total inches or centimeters.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\children\Height.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Height")
		InsertHelpImageDivider(sBodyText)

		' If gbPrintDoc is set, the printed Child's Play article ends with the Height image and
		' its divider.
		If Not gbPrintDoc Then
			InsertHelpH2("Optional Data", sBodyText)
			InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
			InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
			CreateBulletListRowHTML(sColSpan, sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data, click on MEASUREMENTS on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired.", sBodyText)
			EndBulletListRowHTML(sBodyText)
			' The Child's Play and Tailor Made articles both use PMTOptionalMeasures.png, while
			' the others use OptionalMeasures.png.
			sImageName = sImagePath & "Measurements\PMTOptionalMeasures.png"
			' The method ends on this image with no divider after it.
			PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")
		End If

	End Sub

	' Taking Measurements Article for PatternMaster Knits
	Friend Sub PMKMeasuresArticle(ByRef sBodyText As String)
		' This method has no ProgramFlag checks, so its text is fixed. It reuses the women\ images
		' from PMB but has neither the center front length nor the front shoulder width section.
		InsertHelpH1("Taking Measurements", sBodyText)
		InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take the measurements from the larger side of the body to make your first fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Make sure to wear proper undergarments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "To test your measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements. Your body measurements are just a place to start the fitting process.", sBodyText)
		InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. Your real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
		InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)

		If Not gbPrintDoc Then
			' With gsSystemPath "C:\PM", the Knits screen image is
			' "C:\PM\Help\Images\Articles\Measurements\PMKMeasures.png".
			sImageName = sImagePath & "Measurements\PMKMeasures.png"
			PlaceArticleImageBelow(sBodyText, sImageName, "Knits Measurements")
			InsertHelpImageDivider(sBodyText)
		End If

		InsertHelpH2("Measurements", sBodyText)
		' The sections run Chest, Center Back, Back Shoulder Width, Neck, Waist, Hip, Crotch,
		' Bicep, Height and Bra Cup Size. This is the same order PMB uses for flags other than 1.
		InsertHelpH3("Chest Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Placement of the sideseam at the armhole and waistline will vary depending upon the bust cup size as determined by a comparison of the chest circumference and bra cup size. The side/arm point and side/waist point settings can be used to move the sideseam forward or backward as needed.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Chest.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Center Back Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to hold the head erect when taking this measurement.  Bending the head forward will increase the measurement artificially.", sBodyText)
		' This method has no center front section, so this bullet is the only place the Knits
		' article states the 1.5 inch (4 cm) rule.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline depth setting will change this measurement.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Cb.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Back Shoulder Width", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "People with dowager hump may also have a larger difference between the back and front shoulder widths.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width will influence the shape of the back armhole.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders and neck with age, muscular development from weight training or swimming, and weight gain. Weight adds padding to the back shoulders, the back of the neck area and the circumference of the neck.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\BWidth.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Neck Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement will be approximately 13 inches (33 cm) for the average woman.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Neck.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Waist Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference is used for all dresses with waistline seams, blouses, jackets, jumpsuits, and sheaths.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\waist.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Hip Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\hip.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Crotch Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\CrotchLength.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bicep Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As a result, the armhole depth setting may be greyed out to prevent you from making additional armhole depth adjustments that would distort side bust darts.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Bicep.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Height", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Height.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Height")
		InsertHelpImageDivider(sBodyText)

		' The cup-size bullets are repeated as separate literals in PMB, PMV and BraCupArticle, so
		' an edit here does not carry over to them.
		InsertHelpH3("Bra Cup Size", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Cup Size is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
		' This copy says "3/8 inches" and has no A-cup wording. PMV and BraCupArticle say "3/8
		' inch", and PMB adds the A-cup decrease.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The center front length will increase 3/8 inches (1 cm) per cup size.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		InsertHelpH4("Underbust Measurement", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Underbust measurement can be entered and saved with the chart on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\UnderBust.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")

		sImageName = sImagePath & "Measurements\bracupsizechart.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")
		' One divider follows the chart. It closes the bra cup section before Optional Data, or
		' ends the article in print mode.
		InsertHelpImageDivider(sBodyText)

		If Not gbPrintDoc Then
			InsertHelpH2("Optional Data", sBodyText)
			InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
			InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
			CreateBulletListRowHTML(sColSpan, sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data, click on MEASUREMENTS on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired.", sBodyText)
			EndBulletListRowHTML(sBodyText)
			sImageName = sImagePath & "Measurements\OptionalMeasures.png"
			' When gbPrintDoc is off, the Knits article ends on this image with no divider.
			PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")
		End If

	End Sub

	' Taking Measurements Article for PatternMaster Tailor Made
	Friend Sub PMTMeasuresArticle(ByRef sBodyText As String)
		' This method uses men\ images and has no bra cup section. Its waist, hip and center back
		' texts mention pants only, not skirts.
		InsertHelpH1("Taking Measurements", sBodyText)
		' The opening list has five bullets, without the undergarments bullet that PMB, PMK and
		' PMV include.
		InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take the measurements from the larger side of the body to make your first fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "To test your measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements. Your body measurements are just a place to start the fitting process.", sBodyText)
		InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. Your real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
		InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)

		If Not gbPrintDoc Then
			' With gsSystemPath "C:\PM", this is
			' "C:\PM\Help\Images\Articles\Measurements\PMTMeasures.png". MarkBodyArticle uses the
			' same PMT prefix for its images when the flag is 3.
			sImageName = sImagePath & "Measurements\PMTMeasures.png"
			PlaceArticleImageBelow(sBodyText, sImageName, "Tailor Made Measurements")
			InsertHelpImageDivider(sBodyText)
		End If

		InsertHelpH2("Measurements", sBodyText)
		' PMT has nine sections: Chest, Center Back, Back Shoulder Width, Neck, Waist, Hip,
		' Crotch, Bicep and Height. Each has a men\ image and a divider.
		InsertHelpH3("Chest Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' This chest bullet says "crossing the nipples" where the other editions say "crossing the
		' bust points". Like PMC's, the list has two bullets.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Chest Circumference is measured around the fullest part of the chest, crossing the nipples, and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' With gsSystemPath "C:\PM", this resolves to
		' "C:\PM\Help\Images\Articles\Measurements\men\Chest.png".
		sImageName = sImagePath & "Measurements\men\Chest.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Center Back Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to hold the head erect when taking this measurement. Bending the head forward will increase the measurement artificially.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline depth setting will change this measurement.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length measurement does not affect pants.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\men\Cb.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Back Shoulder Width", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
		' The back shoulder list has seven bullets and omits the dowager hump bullet found in PMB,
		' PMK and PMV.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width will influence the shape of the back armhole.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders and neck with age, muscular development from weight training or swimming, and weight gain. Weight adds padding to the back shoulders, the back of the neck area and the circumference of the neck.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\men\BWidth.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Neck Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\men\Neck.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Waist Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
		' This list names shirts, jackets and jumpsuits, where the women\ articles name dresses,
		' blouses, jackets, jumpsuits and sheaths.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference is used for all garments with waistline seams, shirts, jackets, and jumpsuits.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference determines the initial waist circumference for pants.", sBodyText)
		' The setting is called Pant Waist Circumference here, against Pant/Skirt Waist
		' Circumference in the other four editions.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Pant Waist Circumference setting can be used to increase or decrease the pant waistlines after the center and side drop settings have been applied.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
		' Here the chest-to-waist difference drives "torso darts", a term that appears in no other
		' list in the module.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the torso darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the pants waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\men\waist.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Hip Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the pants waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\men\hip.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Crotch Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\men\CrotchLength.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bicep Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\men\Bicep.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Height", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' men\Height.png is the last body image. With no bra cup section, the Height divider is
		' where the printed Tailor Made article ends.
		sImageName = sImagePath & "Measurements\men\Height.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Height")
		InsertHelpImageDivider(sBodyText)

		If Not gbPrintDoc Then
			InsertHelpH2("Optional Data", sBodyText)
			InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
			InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
			CreateBulletListRowHTML(sColSpan, sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data, click on MEASUREMENTS on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired.", sBodyText)
			EndBulletListRowHTML(sBodyText)
			sImageName = sImagePath & "Measurements\PMTOptionalMeasures.png"
			' When gbPrintDoc is off, the article ends on this image with no divider.
			PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")
		End If

	End Sub

	' Taking Measurements Article for PatternMaster Curves
	Friend Sub PMVMeasuresArticle(ByRef sBodyText As String)
		' This method uses the women\ images and is the only edition article with the Optional Bra
		' Measurements section.
		InsertHelpH1("Taking Measurements", sBodyText)
		InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take the measurements from the larger side of the body to make your first fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Make sure to wear proper undergarments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "To test your measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements. Your body measurements are just a place to start the fitting process.", sBodyText)
		InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. Your real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
		InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)

		If Not gbPrintDoc Then
			' With gsSystemPath "C:\PM", the Curves screen image is
			' "C:\PM\Help\Images\Articles\Measurements\PMVMeasures.png".
			sImageName = sImagePath & "Measurements\PMVMeasures.png"
			PlaceArticleImageBelow(sBodyText, sImageName, "Curves Measurements")
			InsertHelpImageDivider(sBodyText)
		End If

		InsertHelpH2("Measurements", sBodyText)
		' Up to the end of the Bra Cup Size section, this method follows PMK's section order and
		' text closely. The difference is the Optional Bra Measurements section added after the
		' cup-size chart.
		InsertHelpH3("Chest Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Placement of the sideseam at the armhole and waistline will vary depending upon the bust cup size as determined by a comparison of the chest circumference and bra cup size. The side/arm point and side/waist point settings can be used to move the sideseam forward or backward as needed.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Chest.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Center Back Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to hold the head erect when taking this measurement.  Bending the head forward will increase the measurement artificially.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline depth setting will change this measurement.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Cb.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Back Shoulder Width", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "People with dowager hump may also have a larger difference between the back and front shoulder widths.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width will influence the shape of the back armhole.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders and neck with age, muscular development from weight training or swimming, and weight gain. Weight adds padding to the back shoulders, the back of the neck area and the circumference of the neck.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\BWidth.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Neck Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement will be approximately 13 inches (33 cm) for the average woman.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Neck.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Waist Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference is used for all dresses with waistline seams, blouses, jackets, jumpsuits, and sheaths.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\waist.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Hip Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\hip.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Crotch Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\CrotchLength.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bicep Circumference", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As a result, the armhole depth setting may be greyed out to prevent you from making additional armhole depth adjustments that would distort side bust darts.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Bicep.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Height", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Height Is also used to set some of the initial default settings And the upper And lower limits in some drop-down boxes.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\Height.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Height")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bra Cup Size", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' These six cup-size bullets match BraCupArticle's list word for word, so an edit meant
		' for both must be made in each.
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Cup Size Is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The center front length will increase 3/8 inch (1 cm) per cup size.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		InsertHelpH4("Underbust Measurement", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Underbust measurement can be entered and saved with the chart on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\UnderBust.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")
		sImageName = sImagePath & "Measurements\bracupsizechart.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")
		' This divider closes the cup-size section before the Optional Bra Measurements H2, which
		' is added in both modes.
		InsertHelpImageDivider(sBodyText)

		' The bra measurement sections are not gated by gbPrintDoc, so they appear in print as
		' well. Only the Optional Data section at the end is left out.
		InsertHelpH2("Optional Bra Measurements", sBodyText)
		' The three rows frame the optional sections below: take the required measurements first,
		' then add optional ones after the fit garment has been tried on.
		InsertHelpRow("The following measurements are optional measurements for drafting bras.", sBodyText)
		InsertHelpRow("We highly recommend that you take the required measurements and calculate the optional bra measurements to create your first bra fit garment.", sBodyText)
		InsertHelpRow("After trying on your fit garment, adjust the measurements as needed. If you find that you need a more refined fit, enter one or more of the optional measurements.", sBodyText)
		' Each optional bra section is an H3 marked "(Optional)" with a short list, one women\
		' image and a divider. The seven sections run Bra Bust Circumference, Bra Bust Point, Bust
		' Depth, Bust Point, Bust Mound, Bust Curve and Bust Radius.
		InsertHelpH3("Bra Bust Circumferences (Optional)", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Bust Circumference is taken around the fullest part of the bust following the contours of the breasts and parallel to the floor.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement should be taken while wearing your best fitting bra.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' With gsSystemPath "C:\PM", this is
		' "C:\PM\Help\Images\Articles\Measurements\women\BraBust.png". The seven optional bra
		' images are referenced nowhere else in the module.
		sImageName = sImagePath & "Measurements\women\BraBust.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bra Bust Circumference")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bra Bust Point (Optional)", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Bust Point is taken from the center front at the breast bone over the curve of the breast to the nipple.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement should be taken while wearing your best fitting bra.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' BraBustPt.png ends in "Pt", while the bust point image further down is BustPT.png. Keep
		' each spelling as written.
		sImageName = sImagePath & "Measurements\women\BraBustPt.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bra Bust Point")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bust Depth (Optional)", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Depth is taken from the shoulder at the neck intersection to the apex of the bust.", sBodyText)
		' Bust Depth is described as setting the vertical position of the dart points, and the
		' next section, Bust Point, the horizontal one. The two sections read as a pair in this
		' order.
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement determines where the vertical position of the darts points is located.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\BustDepth.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bust Depth")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bust Point (Optional)", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Point is taken from bust apex to bust apex.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement determines where the horizontal position of the dart points is located.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\BustPT.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bust Point to Bust Point")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bust Mound (Optional)", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Mound is taken from the breastbone at center front (between the breasts) around the fullest part of the breast and across the nipple to the side of the body where the breast flesh ends.", sBodyText)
		' Bust Mound and Bust Radius ask for the measurement while bending over in a bra, while
		' Bust Curve asks for it without a bra.
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement should be taken while bending over and wearing your best fitting bra.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\BustMound.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bust Mound")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bust Curve (Optional)", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Curve is taken from the center front at the breast bone around and under the breast to sideseam.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement can be the measurement of the desired underwire.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement should be taken without a bra on.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\BustCurve.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bust Curve")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH3("Bust Radius (Optional)", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Radius is taken from the ribcage directly under the breast over the bust mound to the apex of the breast.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement should be taken while bending over and wearing your best fitting bra.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "Measurements\women\BustRadius.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bust Radius")
		' This divider ends the last optional bra section, so in print mode the Curves article
		' ends here.
		InsertHelpImageDivider(sBodyText)

		If Not gbPrintDoc Then
			InsertHelpH2("Optional Data", sBodyText)
			InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
			InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
			CreateBulletListRowHTML(sColSpan, sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data, click on MEASUREMENTS on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
			AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired.", sBodyText)
			EndBulletListRowHTML(sBodyText)
			sImageName = sImagePath & "Measurements\OptionalMeasures.png"
			' When gbPrintDoc is off, OptionalMeasures.png is the last image, and no divider
			' follows it.
			PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")
		End If

	End Sub

	''' <summary>
	''' This is a standalone copy of the cup-size block from the edition articles. Its underbust
	''' heading is H3 rather than H4, and it ends on the chart with no divider after it.
	''' </summary>
	Friend Sub BraCupArticle(ByRef sBodyText As String)
		' The cup-size title is an H1 here, where the edition methods use an H3. This method reads
		' neither gbPrintDoc nor ProgramFlag, so its content is the same in every case.
		InsertHelpH1("Bra Cup Size", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' The six bullets are the same text as PMV's cup-size list. PMB's copy differs in its
		' center front and next-size bullets, and PMK's says "3/8 inches".
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Cup Size Is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The center front length will increase 3/8 inch (1 cm) per cup size.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		InsertHelpH3("Underbust Measurement", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Underbust measurement can be entered and saved with the chart on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' With gsSystemPath "C:\PM", the two images resolve to
		' "C:\PM\Help\Images\Articles\Measurements\women\UnderBust.png" and then
		' "C:\PM\Help\Images\Articles\Measurements\bracupsizechart.png", placed back to back.
		sImageName = sImagePath & "Measurements\women\UnderBust.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")

		sImageName = sImagePath & "Measurements\bracupsizechart.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")
	End Sub

	''' <summary>
	''' This is the general Optional Data article. It ignores both gbPrintDoc and ProgramFlag, and
	''' uses OptionalData.png, a different file from the one in the edition articles.
	''' </summary>
	Friend Sub OptionalDataArticle(ByRef sBodyText As String)
		' The H1 makes this a standalone article, while the edition methods give Optional Data an
		' H2 inside their measuring article.
		InsertHelpH1("Optional Data", sBodyText)
		InsertHelpRow("The PatternMaster programs provide the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
		InsertHelpRow("Data entered on the Measurements screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data, click on Measurements on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
		' Two points appear only in this article: the note that pre-set measurements vary among
		' programs, and the next bullet about custom measurements.
		AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired. Pre-set measurements will vary among the PatternMaster programs.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You can also enter and save additional custom measurements as desired.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' With gsSystemPath "C:\PM", this is
		' "C:\PM\Help\Images\Articles\Measurements\OptionalData.png". The article ends on this
		' image with no divider.
		sImageName = sImagePath & "Measurements\OptionalData.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Optional Data")
	End Sub

	''' <summary>
	''' The text of this article is the same for every edition; only its two images change with
	''' ProgramFlag.
	''' </summary>
	Friend Sub MarkBodyArticle(ByRef sBodyText As String)
		' Case Else covers every value not listed, so sProgAdd is always assigned before it is
		' used.
		Dim sProgAdd As String

		' Only flags 3 and 2 get their own image prefix. Flags 1, 4, 5 and any other value fall to
		' "PMB" and share its images. Each prefix needs both a MarkBody and a LocateWaist image in
		' the Measurements folder.
		Select Case udtGlobal.ProgramFlag
			' Flag 3 picks the PMT prefix, the same prefix as PMTMeasuresArticle's screen image.
			' MeasuresIntroArticle, by contrast, groups flag 3 with 1, 4 and 5 for its warnings.
			Case 3
				sProgAdd = "PMT"
			Case 2
				' Flag 2 picks PMC, the same flag that gets the standard-chart note in
				' MeasuresIntroArticle.
				sProgAdd = "PMC"
			Case Else
				' A flag of 0, a negative flag or any value above 5 also lands here, so those
				' readers see the PMB images instead of getting an error.
				sProgAdd = "PMB"
		End Select

		InsertHelpH1("Marking the Body", sBodyText)
		' The H2 comes straight after the H1 with no intro row, so the numbered list is the first
		' body content.
		InsertHelpH2("Locate Centers and Shoulders", sBodyText)
		' Steps appear in the order of the AppendNumberedListItemHTML calls, so reordering those
		' lines reorders the steps the reader follows.
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		' Numbered items take no color argument, unlike the bullet items elsewhere in this module,
		' so GetArrowColor is not called anywhere in this method.
		AppendNumberedListItemHTML("Mark the center front at the neck base on top of the wish bone.", sBodyText)
		AppendNumberedListItemHTML("Mark the center back at neck base at the top of the spine.", sBodyText)
		' This step and the next two describe one motion and must stay in this order: raise and
		' rotate the arm, find the hollow, then mark just forward of it.
		AppendNumberedListItemHTML("Raise your arm about shoulder high and rotate forward.", sBodyText)
		AppendNumberedListItemHTML("The muscles on top of the shoulder separate and reveal a hollow just behind the shoulder bone.", sBodyText)
		AppendNumberedListItemHTML("Mark the top of the shoulder bone just forward of the hollow.", sBodyText)
		EndNumberedListRowHTML(sBodyText)
		' The two notes state the same front-lower-than-back rule from each side. This is the rule
		' behind the 1.5 inch (4 cm) center front and center back bullets in the edition articles.
		InsertHelpNoteHTML("The <span class=""txt-dkbluebold"">CENTER FRONT</span> at the base of the neck is <span class=""txt-dkredbold"">ALWAYS LOWER</span> than the <span class=""txt-dkbluebold"">CENTER BACK</span> at the top of the spine.", sBodyText)
		InsertHelpNoteHTML("The <span class=""txt-dkbluebold"">CENTER BACK</span> at the top of the spine is <span class=""txt-dkredbold"">ALWAYS HIGHER</span> than the <span class=""txt-dkbluebold"">CENTER FRONT</span> at the base of the neck.", sBodyText)
		' Flag 3 gives "Measurements\PMTMarkBody.png" and flag 2 gives
		' "Measurements\PMCMarkBody.png"; every other flag gives "Measurements\PMBMarkBody.png".
		sImageName = sImagePath & $"Measurements\{sProgAdd}MarkBody.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Mark Shoulder Points and CF and CB at Neck")
		' The divider sits between the two H2 parts, after the MarkBody image and before the
		' waistline steps.
		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Locate the Waistline", sBodyText)
		' The second numbered list is opened with the same True and sColSpan arguments as the
		' first, so both lists are set up alike.
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("To locate the natural waistline, fasten elastic snugly around the waist. 3/8 inch (1 cm) to 1/2 inch (1.25 cm) wide elastic works best.", sBodyText)
		AppendNumberedListItemHTML("Bend from side to side so that the elastic finds the smallest indentation between the bustline and hip line Or have someone look at you from behind.", sBodyText)
		AppendNumberedListItemHTML("Once you have located the natural waistline, adjust the elastic so that it is parallel to the floor around the body.", sBodyText)
		' The 1 inch (2.5 cm) above the navel figure matches the waistline-location bullet in
		' every edition's Waist Circumference list. A change here should be carried to those five
		' copies.
		AppendNumberedListItemHTML("The parallel natural waistline will likely be approximately 1 inch (2.5 cm) above the navel.", sBodyText)
		AppendNumberedListItemHTML("Placement of the elastic <span class=""txt-dkredbold"">MUST</span> be parallel to the floor all around the body For upper body measurements.", sBodyText)
		AppendNumberedListItemHTML("This location will NOT feel natural, but it is crucial that you locate the waistline correctly and parallel to the floor.", sBodyText)
		AppendNumberedListItemHTML("It is usually easier to locate the waistline by looking at the back of the body.", sBodyText)
		AppendNumberedListItemHTML("If necessary, use tape to hold the elastic level.", sBodyText)
		EndNumberedListRowHTML(sBodyText)
		' This uses the same prefix as the MarkBody image, so flag 4 gives
		' "Measurements\PMBLocateWaist.png".
		sImageName = sImagePath & $"Measurements\{sProgAdd}LocateWaist.png"
		' The article ends on the LocateWaist image with no divider after it.
		PlaceArticleImageBelow(sBodyText, sImageName, "Locate Natural Waistline")
	End Sub

End Module
