''' <summary>
''' Builds HTML sewing instructions for historic head coverings (coifs, caps, a hood, a hennin,
''' templers and snoods), with one routine per style that appends to a body string passed by
''' reference. Every routine runs in the same order: it increments the shared step counter
''' giStepCounter, builds a title from udtStyleText.UStyle, inserts a divider and the step title,
''' then opens a numbered list row, appends fixed instruction items and closes the row. The list
''' helpers receive sBodyText by reference, so each routine grows the caller's string in place and
''' returns nothing. The module-level title and column span are shared by all routines, and each
''' call overwrites the title.
''' </summary>
Module modGSHistoricHats

    ''' <summary>
    ''' Scratch holder for the step heading. Every Sew routine assigns it before passing it to
    ''' InsertStepTitleHTML, so between calls it only holds the last title built.
    ''' </summary>
    Dim sStepTitle As String
    ''' <summary>
    ''' Column span passed as a string to every CreateNumberedListRowHTML call in this module, so
    ''' changing it changes the span of every list row these routines emit.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Emits one titled step with eight fixed items covering interfacing, the centre back seam,
    ''' lining the bottom edge and joining the crown to the coif.
    ''' </summary>
    Friend Sub SewCoif1(ByRef sBodyText As String)

        ' The increment comes before any output is written, so anything that reads giStepCounter
        ' during this step sees the new value; for example, 3 on entry makes this step 4. Each
        ' routine adds exactly one, whatever number of list rows it emits.
        giStepCounter = giStepCounter + 1

        ' The title is "Sew " plus the current style text, so a UStyle of "Coif" gives "Sew Coif".
        ' The variant number in the routine name never reaches the heading.
        sStepTitle = "Sew " & udtStyleText.UStyle

        ' The divider and title are emitted ahead of the list so the heading comes before its
        ' items in the output.
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Opens the list row with True and the shared column span. Items are only appended between
        ' this call and the matching EndNumberedListRowHTML, and every routine pairs each open
        ' with exactly one close.
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("Apply interfacing to crown and coif sections.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, stitch coif along the center back seam.  Repeat with the lining.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances and press.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the coif along the bottom unmarked edge and stitch.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances, turn right side out and press.", sBodyText)
        Call AppendNumberedListItemHTML("With WRONG sides together, baste the crown lining to the crown.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the crown to the coif matching the marking symbols.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seam allowance as desired.", sBodyText)
        ' Closes the row opened above. Any further text appended to sBodyText falls after this
        ' list.
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Seven-item step for a paneled coif. Items that are choices, such as binding versus lining,
    ''' are plain fixed text, and no flag selects between them.
    ''' </summary>
    Friend Sub SewCoif2(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, pin the center panel to the sides matching the marking symbols and stitch.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances and press.", sBodyText)
        ' Offers binding or a lining as alternatives within one list. The item after it is worded
        ' conditionally, so both paths stay in the same numbering.
        Call AppendNumberedListItemHTML("Bind the remaining raw edges of the coif or make a second coif from lining fabric.", sBodyText)
        Call AppendNumberedListItemHTML("If lining the coif, with RIGHT sides together, pin the lining to the coif around the outside edges and stitch leaving an opening for turning.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances and turn the coif right side out and press.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch the opening closed.", sBodyText)
        Call AppendNumberedListItemHTML("Attach ties, if desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Shortest coif variant, with four fixed items and the same title form as the other coifs.
    ''' </summary>
    Friend Sub SewCoif3(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, pin the coif along the curved center back seam and stitch.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances and press.", sBodyText)
        Call AppendNumberedListItemHTML("Bind the remaining raw edges or line the coif, if desired.", sBodyText)
        Call AppendNumberedListItemHTML("Attach ties to the center front, if desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Four-item coif step. It differs from SewCoif3 only in its item text, so the two stay
    ''' separate routines that share the same helper sequence.
    ''' </summary>
    Friend Sub SewCoif4(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, sew the back seams matching the marking symbols.", sBodyText)
        Call AppendNumberedListItemHTML("Trim and finish the seam allowances and press.", sBodyText)
        Call AppendNumberedListItemHTML("Bind the remaining raw edges.", sBodyText)
        Call AppendNumberedListItemHTML("Attach ties at the center front, if desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Tailed cap with four fixed items. The tails are sewn before the cap's centre back seam, and
    ''' the list keeps that order.
    ''' </summary>
    Friend Sub SewTailedCap(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, fold each tail in half and sew from the tip to the marking symbols.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, fold the cap in half along the foldline and stitch along the center back edge from the marking symbol to the fold.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the remaining raw edges as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Mob cap step in four items, where elastic goes in only after the binding forms the casing.
    ''' </summary>
    Friend Sub SewMobCap(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("Hem, trim, or attach a ruffle to the outside edge of the cap as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch bias binding around the inside marked casing leaving an opening.", sBodyText)
        Call AppendNumberedListItemHTML("Insert elastic and adjust to fit.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch the ends of the elastic together and stitch the opening closed.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Night cap with three labelled variants under a single title. The step counter is incremented
    ''' once, so all three lists count as one step.
    ''' </summary>
    Friend Sub SewNightCap(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Each variant gets a label and then its own open/append/close sequence, so the three
        ' lists stay separate rows in the output.
        Call InsertStepLabelHTML("Plain Hat", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, fold the hat in half lengthwise and stitch from the point to the hem.", sBodyText)
        Call AppendNumberedListItemHTML("Trim and finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Clean finish the bottm raw edge.", sBodyText)
        ' The casing depth comes from SetUnitTextPositions, which is passed two measurement
        ' strings. Whatever text it returns is joined into the middle of this sentence.
        Call AppendNumberedListItemHTML("If inserting elastic, turn the bottom edge to the inside of the hat " & SetUnitTextPositions("1/2", "1.25") & " and stitch around leaving an opening.", sBodyText)
        Call AppendNumberedListItemHTML("Insert the elastic and adjust to fit.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch the opening closed.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        ' The fabric-cuff variant repeats the first two items of the plain hat as fixed text,
        ' because the routines share no item list.
        Call InsertStepLabelHTML("Hat with Fabric Cuff", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, fold the hat in half lengthwise and stitch from the point to the hem.", sBodyText)
        Call AppendNumberedListItemHTML("Trim and finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, fold the fabric cuff in half matching the short ends and stitch along the short end.", sBodyText)
        Call AppendNumberedListItemHTML("Trim and press the seam allowances.", sBodyText)
        Call AppendNumberedListItemHTML("With WRONG sides together, fold the cuff in half lengthwise and press.", sBodyText)
        Call AppendNumberedListItemHTML("With the RIGHT side of the cuff against the WRONG side of the hat, pin the cuff to the bottom edge of the hat matching the raw edges and stitch.", sBodyText)
        Call AppendNumberedListItemHTML("Trim and finish the seam allowances and press.", sBodyText)
        Call AppendNumberedListItemHTML("Turn the cuff to the outside.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        ' The fur-cuff variant builds a lined cuff (items for the lining and for joining one long
        ' edge) before attaching the cuff to the hat.
        Call InsertStepLabelHTML("Hat with Fur Cuff", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, fold the hat in half lengthwise and stitch from the point to the hem.", sBodyText)
        Call AppendNumberedListItemHTML("Trim and finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, fold the fabric cuff in half matching the short ends and stitch along the short end.", sBodyText)
        Call AppendNumberedListItemHTML("Trim and press the seam allowances.", sBodyText)
        ' This short item refers back to the two cuff items above it, so reordering the items
        ' would leave it pointing at the wrong step.
        Call AppendNumberedListItemHTML("Repeat for the lining.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining to the cuff around one long edge.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances and turn right side out.", sBodyText)
        Call AppendNumberedListItemHTML("With the RIGHT side of the cuff against the WRONG side of the hat, pin the cuff to the bottom edge of the hat matching the raw edges and stitch.", sBodyText)
        Call AppendNumberedListItemHTML("Turn the cuff to the outside.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Liripipe hood with four items. One seam covers the centre back, the tail and the top
    ''' together.
    ''' </summary>
    Friend Sub SewLiripipeHood(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, stitch along the center back seam, tail, and top of hood.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the neck face edge as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Fold the brim back along the marked center front line and press.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Hennin step with thirteen items in one list. The frontlet is prepared before the veil is
    ''' joined, because the last items attach the frontlet over the side/veil seam.
    ''' </summary>
    Friend Sub SewHennin(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("Interface crown and sides, if desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, fold the side in half matching the two short ends and stitch the short ends together.", sBodyText)
        Call AppendNumberedListItemHTML("Trim and press the seam allowances.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the crown to the side matching the marking symbols.", sBodyText)
        ' Hemming the veil's sides depends on whether the frontlet is used, but the code emits it
        ' as a single fixed item with no branch.
        Call AppendNumberedListItemHTML("Hem the long curved bottom edge of the veil.  Hem the sides of the veil if not attaching the frontlet.", sBodyText)
        Call AppendNumberedListItemHTML("Attach interfacing to the wrong side of one half of the frontlet.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, fold the frontlet in half lengthwise and stitch the two short ends.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seams, turn right side out and press.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the veil to the side matching the marking symbols.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seam allowance as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With the RIGHT side of the frontlet against the WRONG side of side/veil and matching the marking symbols and stitch.", sBodyText)
        Call AppendNumberedListItemHTML("Trim and press the seam allowances.", sBodyText)
        Call AppendNumberedListItemHTML("Turn the frontlet back over the seam and tack in place.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Templers step in nine items. The buckram is trimmed first and inserted only after both
    ''' covers are turned, ahead of joining the base to the side.
    ''' </summary>
    Friend Sub SewTemplers(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("Trim all seam allowances off the buckram sides and bases.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the side lining to the side fabric along the top straight edge.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seams and turn right side out and press.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the base lining to the base along the two short ends and one long side.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances and turn right side out.", sBodyText)
        Call AppendNumberedListItemHTML("Insert the buckram pieces into the sides and base and baste around the raw edges to secure.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, pin the base to the side around the curved edge of the side matching the short ends of the base with the top straight edge of the side.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seam allowances.", sBodyText)
        ' The final item adds twill tape at the unattached base corners, after the seam is
        ' finished.
        Call AppendNumberedListItemHTML("Attach a piece of twill tape to the corner of each short end of the base not attached to the side to hold the shape of the templer.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Snood with a casing. The outer edge is bound and elasticated first, and then the edge left
    ''' between the circle markings is gathered and bound.
    ''' </summary>
    Friend Sub SewSnood1(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("Stitch bottom bias binding around the entire outside curved edge to form a casing.  Do not bind the edge between the circle markings.", sBodyText)
        Call AppendNumberedListItemHTML("Insert elastic and pull up to fit as desired.  The snood should fit snuggly from ear to ear.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch across the elastic ends to secure.", sBodyText)
        ' The gathering step only applies to the edge left unbound by the first item, so its
        ' wording depends on that earlier item.
        Call AppendNumberedListItemHTML("Stitch two rows of basting stitches across the remaining raw edge between the circle markings.", sBodyText)
        Call AppendNumberedListItemHTML("Bind the raw edge with the top binding pulling up the basting stitches to fit.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Inset snood in six items. It gathers twice: the outer edge to fit the inset, then the top
    ''' edge before it is bound.
    ''' </summary>
    Friend Sub SewSnood2(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("Apply any desired trim to snood.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch two rows of basting stitches around the entire outside curved edge of the snood.  Do not baste along the top edge between the circle markings.", sBodyText)
        Call AppendNumberedListItemHTML("Pin the snood to the inset matching the markings and pull up basting stitches to fit and stitch.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        ' The second basting pass covers the top edge that the earlier item excluded, so the two
        ' items together cover the whole edge.
        Call AppendNumberedListItemHTML("Stitch two rows of basting stitches along the top edge between the circle markings.", sBodyText)
        Call AppendNumberedListItemHTML("Bind the top edge with the top binding pulling up the basting stitches to fit.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

    End Sub

End Module
