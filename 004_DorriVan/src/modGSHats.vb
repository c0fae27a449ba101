' Builds the sewing-step section for a range of hat and headwear styles, with one Friend routine
' per style, each writing into a body text string that the caller owns and passes by reference.
' Every routine follows the same sequence: advance the shared step counter, set the title from
' udtStyleText.UStyle, insert an image divider, insert the step title, open a numbered list row,
' pass each instruction in a fixed order, then end the row. The only mutable module state is the
' step title. The column span is a fixed constant. Nothing here chooses which style routine runs;
' that choice is made by the caller.
Imports DorriVan.modGuideSheets
Imports DorriVan.modGSHTML
Imports DorriVan.modHTML
Imports DorriVan.modStructures

''' <summary>
''' Routines here are declared Friend and take only the body text, so the caller picks the style
''' routine and supplies the string that gathers the output; the module keeps no record of which
''' routines have already run.
''' </summary>
Module modGSHats
    ''' <summary>
    ''' Every routine in the module uses this as scratch space for the step title. Each routine
    ''' assigns it just before passing it to InsertStepTitleHTML, so a title left over from an
    ''' earlier call is never the one written.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Held as text because CreateNumberedListRowHTML receives it as its span argument. Being
    ''' ReadOnly, every routine opens its list row with the same span of "3", so changing it here
    ''' changes all fifteen routines at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Emits the band, brim, facing and lining steps for a hat whose brim and brim facing are each
    ''' seamed at center back into circles. Its sixteen item texts are identical to those of
    ''' SewSunHat, so editing the wording in one routine leaves the other unchanged. sBodyText is
    ''' ByRef, so whatever the calls below leave in it reaches the caller's variable.
    ''' </summary>
    Friend Sub SewBrimmedHat1(ByRef sBodyText As String)
        ' Incremented before the divider and title calls, so any of them that reads giStepCounter
        ' sees this step's number. Each call to a routine in this module advances it by exactly
        ' one, so invoking a routine twice advances it twice.
        giStepCounter += 1
        ' The title comes from the shared style text, not from which routine runs. With UStyle set
        ' to "Fedora", the title is "Sew Fedora" here as well as in every other routine of this
        ' module, so udtStyleText has to describe the intended style before the call.
        sStepTitle = "Sew " & udtStyleText.UStyle

        ' InsertImageDivider is not handed sBodyText, so it cannot change the body text through an
        ' argument. It is called explicitly through modGuideSheets even though that module is also
        ' imported.
        Call modGuideSheets.InsertImageDivider()
        ' Called unqualified, so it resolves through the imported modules. In call order the title
        ' sits between the divider and the list row, which opens next.
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Opens the list row that the following items are passed into. The True flag and the
        ' shared span are the same in every routine, and the EndNumberedListRowHTML call at the
        ' end of the routine is its matching close on the same string.
        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Items are passed one call at a time in source order, so reordering these lines reorders
        ' the instructions they pass. The first three cover the band and its join to the crown.
        Call modHTML.AppendNumberedListItemHTML("Interface the band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the band at center back matching the symbols.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch band to crown matching the rectangle symbols.", sBodyText)

        ' The brim steps continue the same list. The lining steps further down refer back to the
        ' opening left in the center back seam of the band.
        Call modHTML.AppendNumberedListItemHTML("Interface the brim.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch brim at center back matching the symbols to form a circle.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch brim facing at center back matching the symbols to form a circle.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin brim to facing with RIGHT SIDES together matching the center back seams.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the outside edges together.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and grade the seams and clip the curves.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn the facing to the inside and press.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin the brim to the band with RIGHT SIDES matching the symbols and center front lines.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the seams in the lining sections the same as for the hat leaving an opening in the center back seam of the hat band for turning the hat right side out.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, pin the lining to the hat over the brim matching the symbols, center back seams, and center front lines.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the lining to the hat.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seams and turn right side out through the opening in the center back seam.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Slipstitch the center back seam closed and tack the lining to the crown seam.", sBodyText)
        ' Closes the list row. An item added after this call would be passed outside the Create
        ' and End pair rather than between them.
        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits fourteen steps for a hat built on a crown side seamed into a circle instead of a band,
    ''' with the brim pinned straight to its facing. Unlike SewBrimmedHat1, no step seams the brim
    ''' or its facing at center back, and no pinning step names symbols to match.
    ''' </summary>
    Friend Sub SewBrimmedHat3(ByRef sBodyText As String)
        ' Same counter, title, divider and title sequence as every routine here; the counter moves
        ' first for the reason given in SewBrimmedHat1.
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' All fourteen items go into one list with no grouping, so their order alone carries the
        ' construction sequence.
        Call modHTML.AppendNumberedListItemHTML("Interface the crown side.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the crown side at center back to form a circle.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the crown side to crown.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Interface the brim.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin brim to facing with RIGHT SIDES together.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the outside edges together.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and grade the seams and clip the curves.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn the facing to the inside and press.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin the brim to the crown side with RIGHT SIDES together.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the seams in the lining sections the same as for the hat leaving an opening in the hat band for turning the hat right side out.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, pin the lining to the hat over the brim.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the lining to the hat.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seams and turn right side out through the opening in the center back seam.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Slipstitch the opening closed and tack the lining to the crown seam.", sBodyText)
        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Passes the same sixteen instructions, in the same order, as SewBrimmedHat1. Because the
    ''' title also comes from udtStyleText, the two routines pass identical arguments to every call
    ''' for the same style text.
    ''' </summary>
    Friend Sub SewSunHat(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The groupings mirror SewBrimmedHat1 exactly: band first, then brim and facing, then
        ' lining.
        Call modHTML.AppendNumberedListItemHTML("Interface the band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the band at center back matching the symbols.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch band to crown matching the rectangle symbols.", sBodyText)

        Call modHTML.AppendNumberedListItemHTML("Interface the brim.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch brim at center back matching the symbols to form a circle.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch brim facing at center back matching the symbols to form a circle.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin brim to facing with RIGHT SIDES together matching the center back seams.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the outside edges together.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and grade the seams and clip the curves.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn the facing to the inside and press.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin the brim to the band with RIGHT SIDES matching the symbols and center front lines.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the seams in the lining sections the same as for the hat leaving an opening in the center back seam of the hat band for turning the hat right side out.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, pin the lining to the hat over the brim matching the symbols, center back seams, and center front lines.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the lining to the hat.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seams and turn right side out through the opening in the center back seam.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Slipstitch the center back seam closed and tack the lining to the crown seam.", sBodyText)

        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits seven steps for a gathered hood with a band and a folded-back brim. Every item is a
    ''' fixed sentence, with no measurement built by modUtilties.SetUnitTextPositions.
    ''' </summary>
    Friend Sub SewRainHat(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The gathering steps come first because a later item pins the band to the gathered hood
        ' and adjusts the gathers to fit.
        Call modHTML.AppendNumberedListItemHTML("Stitch basting stitches along the marked curve.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pull up the basting stitches to gather the hood.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Clean finish the raw edges of the band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With the WRONG side of the band against the WRONG side of the hood, pin the band to the hood adjusting the gathers to fit.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch around the band catching the gathers in the stitching.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Finish the remaining raw edges as desired.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Fold the brim back along the marked center front line and press matching the ends of the marked curve with the ends of the band.", sBodyText)
        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits twelve steps in three groups: the ties, then the hat body and hem, then the hat bands
    ''' and band facing. The only measurement is built at call time by
    ''' modUtilties.SetUnitTextPositions and concatenated into the hem sentence.
    ''' </summary>
    Friend Sub SewWinterHat(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The tie ends are made first because a later item bastes them to the band, and the
        ' band-facing item warns not to catch them in that seam.
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, fold the tie ends in half lengthwise and stitch down the long side and one short end.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seam allowances and turn right side out.", sBodyText)

        Call modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, stitch across the top of the hat, down the DiagonalClosure seam and the center back seam.", sBodyText)
        ' The two-value pair is passed as text. In every call in this module the second value is
        ' roughly two and a half times the first (5 and 13 here, 4 and 10 in SewBonnet), and the
        ' pairs stay in about that proportion. The surrounding literals already supply the spaces
        ' on both sides of the returned text.
        Call modHTML.AppendNumberedListItemHTML("Turn the " & modUtilties.SetUnitTextPositions("5", "13") & " hem to the inside and topstitch in place.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Baste one end of the tie end to the RIGHT side of the hat band at the marking circles matching raw edges.", sBodyText)

        ' Each hat band is closed into a loop in this group before either one is joined to the
        ' upper hat in the next group.
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, fold one hat band in half matching the two short ends and stitch along the short ends.  Repeat for the other hat band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and press the seam allowances.", sBodyText)

        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch one hat band to the upper hat along the long edge match the seams and center fronts.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seam allowances and press down toward the hat band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the hat band facing to the hat band match the raw edges and stitch along the remaining raw edges being careful not to catch the tie ends.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seam allowances, clip the curves, cut the corners diagonally and turn right side out and press.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn the top edge of the hat band facing to the inside along the seam allowance and slip stitch to the hat band.", sBodyText)
        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits fourteen steps for a gathered bonnet with a back, a matching facing, ribbon ties and
    ''' an elastic casing. Three measurements come from modUtilties.SetUnitTextPositions, and two of
    ''' them use the same pair.
    ''' </summary>
    Friend Sub SewBonnet(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The gathering stitches come first because the next item pulls them up to fit the bonnet
        ' back.
        Call modHTML.AppendNumberedListItemHTML("Stitch two rows of basting stitches between the circle markings on the bonnet pattern.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the bonnet back to the bonnet pulling up the gathering stitches to fit and stitch.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seam allowances and press the seam toward the back.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Repeat for the bonnet facing.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Cut two pieces of ribbon to the desired length.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Center one end of the ribbon over the filled circle marking matching the raw edges and baste.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the bonnet facing to the bonnet matching the raw edges.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch around the bonnet leaving an opening on the bottom for turning being careful not to catch the ends of the ribbons in the stitching.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and clip the seams allowances.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn the bonnet right side out.", sBodyText)
        ' The casing distance uses the pair "1/2" and "1.25". The elastic item uses the same pair
        ' for how far the ends extend, so changing one call alone makes the two sentences quote
        ' different amounts.
        Call modHTML.AppendNumberedListItemHTML("To form a casing, stitch " & modUtilties.SetUnitTextPositions("1/2", "1.25") & " from the lower edge of the bonnet back between the seams.", sBodyText)
        ' Two calls to modUtilties.SetUnitTextPositions are concatenated into one sentence, each
        ' flanked by literals that carry the spaces. The first call gives the elastic length with
        ' the pair "4" and "10".
        Call modHTML.AppendNumberedListItemHTML("Cut a piece of elastic about " & modUtilties.SetUnitTextPositions("4", "10") & " long and insert into the casing having the ends extend " & modUtilties.SetUnitTextPositions("1/2", "1.25") & " beyond the back seams.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch across the seams catching the ends of the elastic.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Slip stitch the opening closed.", sBodyText)
        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits twelve steps. The ruffle is sewn, pressed and basted, the neck tie is sewn separately,
    ''' and then the two are joined by gathering the ruffle to fit the tie.
    ''' </summary>
    Friend Sub SewRuffleTie(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, fold the ruffle in half lengthwise.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch both short ends and the long edge leaving a small opening for turning.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seams, clip the corners, and turn right side out.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Press the ruffle flat with the seam line centered in the middle of the ruffle underneath. This will create a folded edge on both the top and bottom of the ruffle.", sBodyText)
        ' The basting distance is built by modUtilties.SetUnitTextPositions from the pair "1/4"
        ' and "0.6". A later item topstitches between these two rows, so this item has to come
        ' before it.
        Call modHTML.AppendNumberedListItemHTML("Stitch a row of basting stitches " & modUtilties.SetUnitTextPositions("1/4", "0.6") & " on each side of the centered seam line down the length of the ruffle.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, fold the neck tie in half lengthwise.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch both short ends and the long edge leaving a small opening for turning.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seams, clip the corners, turn right side out and press. Slip stitch the opening closed.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With the RIGHT side of the neck tie to the WRONG side of the ruffle, position the neck tie in the center of the ruffle along the seam line matching centers, circle, and rectangle markings.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pull the basting stitches to gather the ruffle to fit the neck tie between the markings.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Top stitch the ruffle to the neck tie between the two rows of basting.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Remove the basting stitches when finished.", sBodyText)
        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits five steps that close two crown sections into one piece. Apart from the noun, the five
    ''' texts match SewTiara item for item, and neither routine joins anything to a band or lining.
    ''' </summary>
    Friend Sub SewCrowns(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, pin the two crown sections together and stitch around the entire crown leaving an opening for turning.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and clip seam allowances.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn the crown right side out and press.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Slip stitch the opening closed.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Embellish as desired.", sBodyText)

        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Follows the same five-step pattern as SewCrowns, with "tiara" in place of "crown". The two
    ''' are separate routines, so a wording change applies only to the one edited.
    ''' </summary>
    Friend Sub SewTiara(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, pin the two tiara sections together and stitch around the entire tiara leaving an opening for turning.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and clip seam allowances.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn the tiara right side out and press.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Slip stitch the opening closed.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Embellish as desired.", sBodyText)

        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits thirteen steps in order: interfacing; the band seamed and joined to the crown; the
    ''' lining seamed and joined to the crown lining; and finally the lining joined to the band at
    ''' the bottom edge, with the hat turned through the opening left there.
    ''' </summary>
    Friend Sub SewPillboxHat(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call modHTML.AppendNumberedListItemHTML("Apply interfacing to lining and crown lining.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, fold the band in half crosswise matching the short ends and notches.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the short end of the band together and press the seam open.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the top of the band to the crown matching the raw edges and stitch together around the crown and trim the seams.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, fold the lining in half crosswise matching the short ends and notches.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the lining short ends together.", sBodyText)

        Call modHTML.AppendNumberedListItemHTML("Press the seam open.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT together, pin the lining to the crown lining matching raw edges and stitch around the crown.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and press the seams.", sBodyText)
        ' The turning opening is left in this seam, which is why the final item slip stitches an
        ' opening closed after the lining is pressed inside.
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the bottom edge of the lining to the bottom edge of the band matching the raw edges and stitch around the bottom edge leaving a small opening for turning.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seam and turn the hat right side out.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Press the lining up inside the hat.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Slip stitch the opening closed.", sBodyText)

        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Gives the same construction as SewBrimmedHat1, but combines the band interfacing and band
    ''' seam into one item and the brim interfacing and brim seam into another, so it passes
    ''' fourteen items instead of sixteen. The remaining texts match, except that "Slip stitch" is
    ''' written as two words.
    ''' </summary>
    Friend Sub SewFedora(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call modHTML.AppendNumberedListItemHTML("Interface the band and stitch the band at center back matching the symbols.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch band to crown matching the rectangle symbols.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Interface the brim and stitch brim at center back matching the symbols to form a circle.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch brim facing at center back matching the symbols to form a circle.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin brim to facing with RIGHT SIDES together matching the center back seams.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the outside edges together.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and grade the seams and clip the curves.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn the facing to the inside and press.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin the brim to the band with RIGHT SIDES matching the symbols and center front lines.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the seams in the lining sections the same as for the hat leaving an opening in the center back seam of the hat band for turning the hat right side out.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, pin the lining to the hat over the brim matching the symbols, center back seams, and center front lines.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the lining to the hat.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seams and turn right side out through the opening in the center back seam.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Slip stitch the center back seam closed and tack the lining to the crown seam.", sBodyText)
        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits eleven steps. The interfaced crown sections are joined to form the crown, and the brim
    ''' and brim lining are each closed at their short ends. The lining is then basted inside the
    ''' crown, and the brim is stitched on and turned over the seam, with an optional covered button
    ''' at the end.
    ''' </summary>
    Friend Sub SewSailorCap(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call modHTML.AppendNumberedListItemHTML("Apply interfacing to crown pieces and brim.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the crown sections together matching the filled circle markings and stitch to form the crown.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim seams and press open.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch the short ends of the brim matching the notches.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Press the seam open.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Repeat for the brim lining.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With WRONG sides together, insert the crown lining into the crown matching the lower raw edges and seams and baste around the lower raw edge.", sBodyText)
        ' Stitching the brim to the WRONG side of the crown is what lets the following items turn
        ' the brim to the right side so that it covers the seam.
        Call modHTML.AppendNumberedListItemHTML("Pin the RIGHT side of the brim to the WRONG side of the crown and stitch through all thickness.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and clean finish the seam.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn the brim to right side of the hat covering the seam.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Sew a covered button to the point of the crown, if desired.", sBodyText)
        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits seventeen steps, the most of any routine here. The crown and crown lining are seamed
    ''' and gathered onto their lower crowns, and the lining is inserted. A band and band facing are
    ''' then joined into a finished band, which is stitched on and turned over the seam.
    ''' </summary>
    Friend Sub SewShapedBeret(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call modHTML.AppendNumberedListItemHTML("Apply interfacing to WRONG side of crown, lower crown, and band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the two crown sections together along the center seam matching the filled rectangle markings and stitch.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, the two crown lining sections together along the center seam matching the rectangle markings.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seams and press open.", sBodyText)
        ' The basting has to come before the lower-crown joins, because the item after the pinning
        ' step pulls these stitches to gather the crown to fit the lower crown.
        Call modHTML.AppendNumberedListItemHTML("Run a row of basting stitches around the perimeter of the crown and crown lining.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT together, stitch the two short ends of the lower crown matching the rectangle markings.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the larger outside edge of the lower crown to the crown matching the small circle marking at center front and the small rectangle markings at center back.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pull the basting stitches to gather the crown evenly to fit the lower crown.   Pin and stitch.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Repeat to join the crown lining to the lower crown lining.", sBodyText)
        ' The crown and its lining must already be joined to their lower pieces for this item,
        ' which bastes them together at the lower raw edge before the band is added.
        Call modHTML.AppendNumberedListItemHTML("With WRONG sides together, insert the crown lining into the crown matching the lower raw edges and seams and baste around the lower raw edge.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch the two short ends of the band matching the notches.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Repeat for the band facing.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch the band facing to the band along the larger outside edge.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seam and turn the band right side out.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin the RIGHT side of the band to the WRONG side of the lower crown matching the marking symbols and stitch through all thickness.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim and clean finish the seam.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn the band to right side of the hat covering the seam.", sBodyText)

        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits fourteen steps for a gathered hat on a band that fastens with hook and loop tape. The
    ''' item texts capitalise part names, and the string literals contain a typographic apostrophe
    ''' in "Chef’s", so the output carries that character rather than a plain quote mark.
    ''' </summary>
    Friend Sub SewChefsHat(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call modHTML.AppendNumberedListItemHTML("Cut slit in Chef’s Hat where indicated.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn under and stitch a narrow hem to finish cut edge.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Using large stitches, baste all around Chef’s Hat.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pull up stitches to gather.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Apply interfacing to Hat Band.", sBodyText)
        ' The band end left free here is the end that the later loop-tape item refers to as the
        ' free end of Hat Band.
        Call modHTML.AppendNumberedListItemHTML("Pin one long edge of Hat Band to Chef’s Hat, distributing gathers evenly and leaving 1 inch of Hat Band free at one end and stitch.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Remove basting.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Fold Hat Band in half, right sides together.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch both short ends of Hat Band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Turn right sides out.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Fold Hat Band in half, wrong sides together.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("From right side, stitch in the ditch around Chef’s Hat, catching back of Hat Band in stitching.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch Loop section of Hook and Loop tape to wrong side of free end of Hat Band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch Hook section to right side of other end of Hat Band.", sBodyText)

        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits twelve steps. The crown, band and lower band are interfaced, and the lining is basted
    ''' in with wrong sides together. The lower band is then stitched on, pressed inside and
    ''' secured, and the lining is tacked to the crown last.
    ''' </summary>
    Friend Sub SewBeret(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        Call modGuideSheets.InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call modHTML.AppendNumberedListItemHTML("Interface the crown, band and lower band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the center back seam in the band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin band to crown with RIGHT SIDES together matching the filled rectangle symbols.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch seams in lining section same as for beret.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Pin the lining to the hat with WRONG SIDES together matching the symbols and center back seams and baste.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Stitch the center back seam in the lower band.", sBodyText)
        ' The pressed-under allowance comes from modUtilties.SetUnitTextPositions with the pair
        ' "3/8" and "1". A later item matches this folded edge with the seam line, so it is
        ' pressed before the lower band is stitched on.
        Call modHTML.AppendNumberedListItemHTML("Press under " & modUtilties.SetUnitTextPositions("3/8", "1") & " on one long side of the lower band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the lower band to the hat matching the center back seams and center front lines.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Trim the seam allowance and press them toward the lower band.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Press the lower band to the inside of the hat matching the folded edge with the seam line.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Slipstitch or top stitch the lower band in place.", sBodyText)
        Call modHTML.AppendNumberedListItemHTML("Tack the lining to the crown.", sBodyText)
        ' As in every routine here, the list row is closed last on the same string the caller
        ' passed in.
        Call modHTML.EndNumberedListRowHTML(sBodyText)
    End Sub
End Module
