' Produces the cutting list for one accessory pattern style: the selected style's name picks a
' fixed set of bullet lines, and each line is passed with sBodyText to the shared bullet-list
' helpers. The caller gets the extended text back through the ByRef parameter. Everything is built
' in three steps that must keep their order: open a list row, add the items for the matching
' style, then close the row. Most entries are literal text. Two styles splice in the result of
' SetUnitTextPositions, which receives pairs of numeric strings, so those lines can vary with
' whatever that helper returns.
Option Explicit On


Partial Module modGSPMCNumToCut

    ''' <summary>
    ''' sBodyText is ByRef so the caller's own string receives the output; every helper below is
    ''' handed the same variable in sequence, so the order of calls here is the order of the items
    ''' in the result.
    ''' </summary>
    Friend Sub GetPMCAccessoriesNumToCut(ByRef sBodyText As String)

        'start the html table row
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Branches on udtStyleText.UStyle, which is read but never set here. A style that matches
        ' no Case adds no bullet items, but the row is still opened above and closed below. The
        ' text must match a Case label as written, so "Sun Hat" selects three items and any other
        ' spelling selects none.
        Select Case udtStyleText.UStyle
            Case "Thumbed Mitts"
                ' GetArrowColor is called again for each item rather than once per list, so every
                ' bullet takes whatever that call returns at the moment it is added.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Mitt: Cut 4", sBodyText)
            Case "Sun Hat"
                ' Each piece gets its own bullet, and fabric, lining and interfacing counts for
                ' that piece are kept together in one line, separated by semicolons.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Crown - Cut 1 in Fashion Fabric; Cut 1 in Lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Brim - Cut 4 in Fashion Fabric; Cut 2 in Interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Band - Cut 1 in Fashion Fabric; Cut 1 in Lining; Cut 1 in Interfacing", sBodyText)
            Case "Rain Hat"

                ' The first Rain Hat item follows a blank line inside the Case, which has no
                ' effect; this style yields two items.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Hood: Cut 1 in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Band: Cut 1 in fashion fabric", sBodyText)
            Case "Winter Hat"
                ' This style has a single entry, so the row holds one bullet.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Hat:Cut 1 in Fashion Fabric with the Center Front on the fold", sBodyText)
            Case "Bonnet"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bonnet Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bonnet: Cut 2", sBodyText)
                ' The ribbon length is not literal text: SetUnitTextPositions receives the two
                ' strings "12" and "30", and its result is concatenated after "Cut 2 " before the
                ' item is added.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ribbon Ties: Cut 2 " & SetUnitTextPositions("12", "30") & vbNullString, sBodyText)
            Case "Booties"
                ' Besides pieces to cut, a list may name supplies to buy or prepare, such as the
                ' elastic here; they go through the same bullet call with no separate formatting.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Booties Bottom - Cut 2 in Polar Fleece type fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Booties Top - Cut 2 on CF Fold in Polar Fleece type fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Elastic - 1/2 yd", sBodyText)
            ' Both style names share one list, so a change here affects the Scalloped Clutch and
            ' the Scalloped Purse alike; splitting them would need separate Case blocks.
            Case "Scalloped Clutch", "Scalloped Purse"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back and Flap: Cut 1 in fashion fabric; cut 1 in interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold in fashion fabric; cut 2 on fold in lining; cut 2 on fold in interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Flap Facing: Cut 1 in fashion fabric; cut 1 in interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Base: Cut 1 on fold in fashion fabric; cut 1 in interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Tab: Cut 2 in fashion fabric; cut 1 in interfacing", sBodyText)
            Case "Bow Top Bag"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Body: Cut 2 in fashion fabric; cut 2 in lining fabric; cut 2 in interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Handle: Cut 2 in fashion fabric; cut 2 in interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Knot: Cut 2 in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bow: Cut 2 in fashion fabric", sBodyText)
            ' The Hand Warmer list mixes counts for the main fabric, lining and batting in one
            ' line, and ends with a strap whose length is left to the sewer.
            Case "Hand Warmer"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Muff Body: Cut 2; cut 2 in warm lining; cut 2 in batting", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Muff Pocket: Cut 1; cut 1 in lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Muff Flap: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Hanging Strap: cut desired length from cording or ribbon trim", sBodyText)
            Case "Bottle Carrier"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bottle Carrier Bag: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
            Case "Neck Tie"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Wide End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Narrow End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Tie Facings: Cut 1 each of fashion fabric", sBodyText)
            Case "Bow Tie"
                ' Entries with a single line, like this one, still produce a complete row because
                ' opening and closing the row happen outside the Select.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bow Tie: Cut 4 in fashion fabric, 2 interfacing", sBodyText)
            Case "Tied Bow Tie"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Tied Bow Tie: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Tied Bow Tie Knot: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Tied Bow Tie Neck Bank: Cut 2 of fashion fabric", sBodyText)
                ' The snaps line is a supply, not a cut piece, and appears as the last bullet for
                ' this style because of its position in the call order.
                AppendBulletItemHTMLArrow(GetArrowColor(), "5 small snaps", sBodyText)
            Case "Cummerbund"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pleated Section: Cut 1 in fashion fabric, 1 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panels: Cut 2 in fashion fabric, 2 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Tab, Belt, and Facing: Cut 1 each in fashion fabric, 1 each interfacing", sBodyText)
            Case "Locker Caddy"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Locker Caddy: Cut 2 fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Locker Caddy Short Pocket: Cut 3 fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Locker Caddy Tall Pocket: Cut 1 fashion fabric", sBodyText)
                ' Locker Caddy gives four bullets: three cut pieces, then the hanger ribbon with
                ' no count.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ribbon for hangers", sBodyText)
            Case "Chair Caddy"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Caddy: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Large, Medium, and Small Pockets: Cut 2 each of fabric, 1 each of interfacing", sBodyText)
            Case "Laptop Case"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
                ' Both the strap and the zipper lines give no size, only a pointer to the pattern
                ' piece or the finished bag, so these items carry no number.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Shoulder Strap: Cut webbing for straps to the dimension printed on the pattern piece", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Heavy Duty Zipper: length depends on finished length and width of bag", sBodyText)
            Case "Laptop Sleeve"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Laptop Sleeve: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right and Left Pockets: Cut 4 of fabric", sBodyText)
                ' The last Laptop Sleeve line names hook and loop tape without a quantity, like
                ' the gadget case's closing item below.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Hook and Loop tape", sBodyText)
            Case "Gadget Case"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Case Body: Cut 2 of fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Case Flap: Cut 2 of fabric, one of interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Strap: Cut 2 of fabric, 2 of interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Small piece of Hook and Loop tape", sBodyText)
            Case "Phone/MP3 Case"
                AppendBulletItemHTMLArrow(GetArrowColor(), "MP3 Case: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
            Case "Armband Case"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Armband Case: Cut 2 in Fashion Fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Facing: Cut 1; Cut 1 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Armband: Cut 1 on fold", sBodyText)
            Case "Laundry Bag"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in lining", sBodyText)
                ' One line offers two options for the drawstring, cut fabric or bought cord,
                ' rather than splitting them into separate bullets.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Drawstring: Cut 2 in Fashion Fabric; or can be purchased cord", sBodyText)
            Case "Yoga Mat Bag"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoga Mat Bag - Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Bottom - Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Straps - Cut 1 in Fashion Fabric", sBodyText)
            Case "Ruffle Tie"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffle: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Tie: Cut 1 on fold in fashion fabric", sBodyText)
            Case "Bib"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bib - Cut 1 fashion Fabric and 1 in backing fabric", sBodyText)
                ' The quantity in this Velcro line is given as pieces per location, not as a cut
                ' count.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Velcro - one piece for neckline and two pieces for pocket", sBodyText)
            Case "Diaper/Diaper Cover"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Diaper - Cut 2 in Fashion Fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Soaker Pad - as many layers as desired", sBodyText)
                ' The text for one bullet is joined from several pieces across three source lines.
                ' SetUnitTextPositions is called twice, with ("1", "2.5") and then ("2", "5").
                ' Each result is placed before the word "long", so the single item shows two hook
                ' lengths.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Velcro - Cut 1 piece of velcro loop the width of the diaper front; " &
                                          "Cut 2 pieces of velcro hook " & SetUnitTextPositions("1", "2.5") & " long and 2 pieces of velcro hook " &
                                           SetUnitTextPositions("2", "5") & " long each.", sBodyText)
            Case "Diaper Bag"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Front/Back: Cut 4", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Side: Cut 4", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Bottom: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Side Pockets - Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Strap - Cut 1 On Fold", sBodyText)
            Case "Diaper Stacker"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Stacker Base - Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Stacker Body - Cut 1 on Fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Stacker Top - Cut 2", sBodyText)
            Case "Disposal Cover"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Disposal Cover - Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffle - Cut 4", sBodyText)
            Case "Changing Pad"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Changing Pad: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Changing Pad Pocket: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Handle: Cut 2", sBodyText)
            Case "Portable High Chair"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Chair Top: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Chair Bottom: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Tie: Cut 2 On Fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Adjustable Strap: Cut 2", sBodyText)
            Case "Car Seat Cover"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Car Seat Cover: Cut 2", sBodyText)
                ' Car Seat Cover is the last Case, and there is no Case Else, so any style not
                ' listed reaches the closing call with no items added.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Face Cover: Cut 2", sBodyText)
        End Select

        ' Closes the row opened at the start. It runs on every path through the Select, so
        ' sBodyText always gets both the opening and closing calls whichever style was chosen.
        EndBulletListRowHTML(sBodyText)

    End Sub


End Module
