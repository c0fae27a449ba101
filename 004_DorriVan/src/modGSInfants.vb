' Builds the guide-sheet body text for infant and accessory sewing steps, with one procedure per
' item. Each procedure bumps the global step counter, and most then emit a divider, a step title
' and one or more numbered-list rows into the caller's sBodyText. That string is passed ByRef to
' every list helper, so all text builds up in one caller-owned string rather than being returned.
' Images are placed after the lists through the module field sImageName, which is overwritten
' before each use. Option Strict is off, so implicit narrowing conversions and late binding are
' allowed throughout.
Option Strict Off
Option Explicit On

Module modGSInfants

    ''' <summary>
    ''' Full path of the next image to place. It is shared by every procedure, so each assignment
    ''' must come directly before its PlaceImageWithCaptionAboveHTML call, or a stale path from an
    ''' earlier step would be used.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Shared title for the current step. It is always overwritten at the start of each procedure,
    ''' so no value carries meaning between calls.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Column span passed as text to every list row in this module. Changing it changes the layout
    ''' of all steps here at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Emits one seven-item list, then three images. The dividers sit only between images, so the
    ''' last image is not followed by a divider.
    ''' </summary>
    Friend Sub SewInfantKimono(ByRef sBodyText As String)

        sStepTitle = "Sew Kimono"
        ' The counter is incremented before the divider and title calls, so any code that reads it
        ' during those calls sees this step's number.
        giStepCounter += 1

        InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Every row in this module is opened with True and the shared span. Each
        ' CreateNumberedListRowHTML is paired with an EndNumberedListRowHTML before the next
        ' label, image or return, and the items in between are appended in call order.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML(" Open out the kimono and clean finish the center front and front and back necklines.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the sleeve hem.", sBodyText)
        AppendNumberedListItemHTML("Stitch the front to the back along the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and clip the curves.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The subfolder is concatenated directly onto GuideSheets with no separator added.
        ' GuideSheets must therefore already end in a path separator for the result to be a valid
        ' path.
        sImageName = udtImagePath.GuideSheets & "SHIRTS\InfantKimono1.png"
        PlaceImageWithCaptionAboveHTML(sImageName)
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SHIRTS\InfantKimono2.png"
        PlaceImageWithCaptionAboveHTML(sImageName)
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SHIRTS\InfantKimono3.png"
        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub
    ''' <summary>
    ''' Emits two labelled sub-lists under one title, with six items and then two items, followed by
    ''' a single image. Each label is emitted before its row is opened.
    ''' </summary>
    Friend Sub SewInfantCrawler(ByRef sBodyText As String)

        sStepTitle = "Sew Crawler"
        giStepCounter += 1

        InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call InsertStepLabelHTML("Attach Elastic to Leg Openings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Cut 2 pieces of elastic slightly shorter than front and back leg openings.", sBodyText)
        ' SetUnitTextPositions takes a fraction-style value and a decimal value. Its return is
        ' spliced into the middle of the sentence, so the item text is only complete after that
        ' call returns.
        AppendNumberedListItemHTML("Fold up " & SetUnitTextPositions("1/4", "0.6") & " along bottom of front and back crotch and press.", sBodyText)
        AppendNumberedListItemHTML("Press front and back crotch up along foldline and stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Press leg openings up " & SetUnitTextPositions("1/8", "0.25") & ".", sBodyText)
        AppendNumberedListItemHTML("Press leg openings up " & SetUnitTextPositions("3/8", "1") & " and stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Insert elastic into each casing and stitch across the ends to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The first row is closed before this second label is inserted, so the two sub-lists stay
        ' separate.
        Call InsertStepLabelHTML("Attach Snaps", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Attach snaps to the WRONG side of the front.", sBodyText)
        AppendNumberedListItemHTML("Attach snaps to the RIGHT side of the back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The image comes from the GENERAL subfolder rather than a garment-specific one. It is
        ' placed once, after both lists.
        sImageName = udtImagePath.GuideSheets & "GENERAL\CrawlerLegOpenings.png"
        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub
    ''' <summary>
    ''' Emits only a divider, a title and one six-item list. No image is placed, so sImageName is
    ''' left untouched here.
    ''' </summary>
    Friend Sub SewBooties(ByRef sBodyText As String)

        sStepTitle = "Sew Booties"
        giStepCounter += 1

        InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Cut 2 pieces of elastic to comfortably fit around the ankle.", sBodyText)
        AppendNumberedListItemHTML("Topstitch the elastic to the booty top along the elastic placement markings and matching the raw edges of the elastic with the raw edges of the piece.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the center back seam on each of the booty top pieces.", sBodyText)
        ' The measurement helper is called inline here too, so this item carries the same
        ' two-value form as the crawler steps.
        AppendNumberedListItemHTML("Turn down the top hem " & SetUnitTextPositions("1", "2.5") & " and topstitch in place.", sBodyText)
        AppendNumberedListItemHTML("Open out each booty top section and with RIGHT SIDES together, pin the top sections to the booty bottoms matching the center front and center back.", sBodyText)
        AppendNumberedListItemHTML("Stitch the booty tops to the booty bottoms. Trim the seams and turn the booties right side out.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub
    ''' <summary>
    ''' Covers two pocket variants as separately labelled lists under one step title and one counter
    ''' increment. A single image follows both lists.
    ''' </summary>
    Friend Sub SewBib(ByRef sBodyText As String)

        sStepTitle = "Sew Bib"
        giStepCounter += 1

        InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call InsertStepLabelHTML("Bib with Fold Up Pocket", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Lay bib pieces wrong sides together. Bind or serge layers together.", sBodyText)
        AppendNumberedListItemHTML("Stitch hook section of velcro to left wing of neck opening on front side of bib.", sBodyText)
        AppendNumberedListItemHTML("Stitch matching section of loop to right wing of neck opening on the back side of bib (FIg. 1).", sBodyText)
        AppendNumberedListItemHTML("Stitch hook section of velcro above fold line on lower section of bib.", sBodyText)
        AppendNumberedListItemHTML("Stitch matching loop section of velcro below fold line on lower section of bib.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' This second variant repeats the neck-opening items from the first list word for word,
        ' apart from the figure reference.
        Call InsertStepLabelHTML("Bib with Permanent Pocket", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Lay bib pieces wrong sides together. Bind or serger lower edges together.", sBodyText)
        AppendNumberedListItemHTML("Fold bib along fold line to form pocket. Bind or serge around all bib edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch hook section of velcro to left wing of neck opening on front side of bib.", sBodyText)
        AppendNumberedListItemHTML("Stitch matching section of loop to right wing of neck opening on the back side of bib.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "Accessories\bib1.jpg"
        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub
    ''' <summary>
    ''' Emits two labelled lists of nine and seven items, then two images. Unlike the kimono step,
    ''' no divider separates the two images, so they follow one another directly.
    ''' </summary>
    Friend Sub SewDiapers(ByRef sBodyText As String)

        sStepTitle = "Sew Diaper"
        giStepCounter += 1

        InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call InsertStepLabelHTML("Diaper with Sewn-In Soaker", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stack soaker layers and center them on wrong side of inner diaper layer.", sBodyText)
        AppendNumberedListItemHTML("Stitch around all four sides through all layers.", sBodyText)
        ' The same measurement pair appears again in the pocket list below. Any change to it has
        ' to be made in both places.
        AppendNumberedListItemHTML("Stitch long piece of velcro loop to right side of diaper outer layer " & SetUnitTextPositions("1", "2.5") & " below the edge of diaper.", sBodyText)
        AppendNumberedListItemHTML("Lay diaper inner layer and diaper outer layer right sides together. Stitch all around leaving an opening at the center front to turn.", sBodyText)
        AppendNumberedListItemHTML("While diaper is still right sides together, stitch elastic to seam allowances only on each leg section between the circles and across diaper back edge where indicated.", sBodyText)
        AppendNumberedListItemHTML("Turn diaper right side out and close opening.", sBodyText)
        AppendNumberedListItemHTML("If desired, topstitch all around diaper, being sure to stitch around elastic at legs and back.", sBodyText)
        AppendNumberedListItemHTML("Stitch a piece of " & SetUnitTextPositions("2", "5") & " velcro hook to each wing (through all layers) on the inside of diaper.", sBodyText)
        AppendNumberedListItemHTML("Stitch a piece of " & SetUnitTextPositions("1", "2.5") & " velcro loop next to the hook to create a laundry fold back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        Call InsertStepLabelHTML("Pocket Diaper", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stack soakers layers and stitch together around all edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch elastic to wrong side of outer layer along back where indicated and on leg openings between circle markings " & SetUnitTextPositions("1/4", "0.6") & " from edges. Finish back edge on inner and outer layers just above elastic marking.", sBodyText)
        AppendNumberedListItemHTML("Stitch long piece of velcro loop to right side of diaper outer layer " & SetUnitTextPositions("1", "2.5") & " below the edge of diaper.", sBodyText)
        AppendNumberedListItemHTML("Lay diaper inner and diaper outer right sides together. Stitch all around, leaving an opening at center back to insert soaker.", sBodyText)
        AppendNumberedListItemHTML("Turn diaper right sides out. If desired, topstitch all around diaper, being sure to stitch around elastic at legs.", sBodyText)
        AppendNumberedListItemHTML("Stitch a piece of " & SetUnitTextPositions("2", "5") & " velcro hook to each wing (thru all layers) on the inside of diaper.", sBodyText)
        AppendNumberedListItemHTML("Stitch a piece of " & SetUnitTextPositions("1", "2.5") & " velcro loop next to the hook to create a laundry fold back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Both images come from the Accessories subfolder. They are placed in this order after
        ' both lists are closed.
        sImageName = udtImagePath.GuideSheets & "Accessories\diaper1.jpg"
        PlaceImageWithCaptionAboveHTML(sImageName)

        sImageName = udtImagePath.GuideSheets & "Accessories\diaper2.jpg"
        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub
    ''' <summary>
    ''' Emits one thirteen-item list covering both the cover casing and the ruffle, with no image.
    ''' The casing items come before the ruffle items, so they print in that order.
    ''' </summary>
    Friend Sub SewDisposalCover(ByRef sBodyText As String)

        sStepTitle = "Sew Disposal Cover"
        giStepCounter += 1

        InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch center back seam of cover and press.", sBodyText)
        AppendNumberedListItemHTML("Press under " & SetUnitTextPositions("1/4", "0.6") & " on upper edge.", sBodyText)
        AppendNumberedListItemHTML("Press upper edge to the inside along casing foldline.", sBodyText)
        AppendNumberedListItemHTML("Stitch close to the lower edge of the casing leaving an opening for the elastic.", sBodyText)
        ' Both sizes of this measurement pass through SetUnitTextPositions, like every other
        ' measurement in this module.
        AppendNumberedListItemHTML("Cut a piece of elastic " & SetUnitTextPositions("22", "56") & " and insert into the casing.", sBodyText)
        AppendNumberedListItemHTML("Overlap the ends " & SetUnitTextPositions("1", "2.5") & " and stitch securely.", sBodyText)
        AppendNumberedListItemHTML("Stitch the opening closed and distribtute the elastic evenly.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the ruffle ends together along their short ends to form a circle.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, fold the ruffle in half matching the long raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch two rows of basting stitches around the ruffle.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the ruffle to the disposal cover and pull up the basting stitches to gather.", sBodyText)
        AppendNumberedListItemHTML("Stitch the ruffle to the cover.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub
    ''' <summary>
    ''' The title is taken from udtStyleText.UStyle, not from fixed text, and is assigned after the
    ''' counter increment. No divider or title call is made here, and one list row is opened and
    ''' closed with nothing appended between.
    ''' </summary>
    Friend Sub SewDiaperBag(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        EndNumberedListRowHTML(sBodyText)

    End Sub
    ''' <summary>
    ''' Has the same shape as SewDiaperBag: counter increment, a title from UStyle, and an empty
    ''' list row opened and closed on sBodyText.
    ''' </summary>
    Friend Sub SewDiaperStacker(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        EndNumberedListRowHTML(sBodyText)

    End Sub
    ''' <summary>
    ''' Has the same shape as SewDiaperBag, with the title again built from the current UStyle
    ''' value.
    ''' </summary>
    Friend Sub SewChangingPad(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        EndNumberedListRowHTML(sBodyText)

    End Sub
    ''' <summary>
    ''' Has the same shape as SewDiaperBag: the counter advances and one empty row pair is written
    ''' to sBodyText.
    ''' </summary>
    Friend Sub SewPortableHighChair(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        EndNumberedListRowHTML(sBodyText)

    End Sub
    ''' <summary>
    ''' Has the same shape as SewDiaperBag. The title reflects whatever UStyle holds at call time.
    ''' </summary>
    Friend Sub SewCarSeatCover(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        EndNumberedListRowHTML(sBodyText)

    End Sub


End Module
