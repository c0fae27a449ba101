Partial Module modGSPMBNumToCut
    ''' <summary>
    ''' Adds the "number to cut" bullets for the style in udtStyleText.UStyle to sBodyText. The text
    ''' is passed ByRef so the helpers below can extend the caller's page text in place.
    ''' </summary>
    Friend Sub GetPMBAccessoriesNumToCut(ByRef sBodyText As String)

        ' This runs before the Select, so the list row is written for every style, including one
        ' that no Case matches.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Each Case matches the whole style name. A style that differs by a space, a letter or a
        ' slash (as in "Phone/MP3 Case" or "Diaper/Diaper Cover") matches nothing. There is no
        ' Case Else, so such a style gets the list row from above but no bullets.
        Select Case udtStyleText.UStyle
            ' Is = compares the strings under the module's Option Compare setting. With the
            ' default Binary setting the match is case-sensitive, so "bath wrap" would skip this
            ' Case and get no bullets.
            Case Is = "Bath Wrap"
                ' Bullets print in the order they are appended, so reorder the calls within a Case
                ' to reorder the printed list.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Front: Cut 2", sBodyText)
                ' GetArrowColor is evaluated again as an argument for every bullet, before
                ' AppendBulletItemHTMLArrow runs. Each item gets whatever it returns at that
                ' moment, not a value fetched once for the list.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Belt: Cut 2", sBodyText)
                ' The Bath Wrap list has five bullets, four pieces and then the elastic. Adding a
                ' piece before the elastic means inserting a call above the elastic line.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Strap: Cut 2", sBodyText)
                ' This line's widths and lengths are plain text and do not go through
                ' SetUnitTextPositions. They read the same in inches whatever unit the user has
                ' chosen.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "3/4 in Elastic: Cut 2 to 3 in shorter than back width", sBodyText)
            ' Select Case stops at the first Case that matches, and no style name appears in two
            ' Cases. So the order of the Cases does not change the output; a label added twice
            ' would make the later Case unreachable.
            Case Is = "Neck Roll"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Neck Roll: Cut 3 in fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Strap: Cut 1 or 2, as desired, in fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Fiberfill to stuff", sBodyText)
                ' This call passes an empty string as the item text. The Neck Roll list therefore
                ' gets a fourth item built from no text, and deleting the call removes that item.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, String.Empty, sBodyText)
            ' "Neck Pillow" and "Neck Roll" share a prefix, but each Case compares the whole
            ' string. Neither can catch the other's style.
            Case Is = "Neck Pillow"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Neck Pillow: Cut 2 of fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Fiberfill: enough to stuff pillow", sBodyText)
            ' A Case may hold a single call. Here fashion fabric, lining and interfacing for one
            ' piece share one bullet's text instead of getting separate bullets.
            Case Is = "Eye Mask"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Mask: Cut 1 in fashion fabric, 1 lining, 1 interfacing", sBodyText)
            ' The Bath Mitt list has four bullets: three cut pieces, then the binding, which has
            ' no cut count. Every bullet goes through the same call whether it carries a count or
            ' not.
            Case Is = "Bath Mitt"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bath Mitt: Cut 2 in fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Lining: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Batting: Cut 4", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bias Binding", sBodyText)
            ' The Turban list mixes one cut piece with two notions, the elastic and the button.
            ' All three print as bullets of the same kind in call order.
            Case Is = "Turban"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Turban: Cut 2 of fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Small length of Elastic", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "1 button", sBodyText)
            ' The counts are literal text. Nothing here scales them, so "Fork: Cut 6" prints the
            ' same for every glove size.
            Case Is = "Evening Gloves"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Gloves Base: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Thumb: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Fork: Cut 6", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Cuff: Cut 4", sBodyText)
            ' Thumbed Mitts and Chapel Mitts each print one bullet starting "Mitt:". They are
            ' separate Cases, so changing the wording of one leaves the other as it is.
            Case Is = "Thumbed Mitts"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Mitt: Cut 4", sBodyText)
            Case Is = "Chapel Mitts"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Mitt: Cut 2 on fold", sBodyText)
            ' This is the same single bullet as Pointed Veil, so a change to the veil note has to
            ' be made in both Cases.
            Case Is = "Oval Veil"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Veil: Cut 1 on fold", sBodyText)
            Case Is = "Pointed Veil"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Veil: Cut 1 on fold", sBodyText)
            ' Brimmed Hat, Shaped Hat and Sun Hat each list Crown, Brim and a third piece in that
            ' order, with their own counts and wording. A change meant for all three hats has to
            ' be repeated in each Case.
            Case Is = "Brimmed Hat"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Crown: Cut 1; Cut 1 lining", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Brim: Cut 2; Cut 2 interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Crown Side: Cut 1; Cut 1 lining; Cut 1 interfacing", sBodyText)
            Case Is = "Shaped Hat"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Crown: Cut 1; Cut 1 lining", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Brim: Cut 4; Cut 2 interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Band: Cut 1; Cut 1 lining; Cut 1 interfacing", sBodyText)
            ' Sun Hat uses the same three pieces as Shaped Hat with the same counts, only with
            ' longer wording. The texts are separate literals, so keeping them in step is done by
            ' hand.
            Case Is = "Sun Hat"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Crown: Cut 1 in Fashion Fabric; Cut 1 in Lining", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Brim: Cut 4 in Fashion Fabric; Cut 2 in Interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Band: Cut 1 in Fashion Fabric; Cut 1 in Lining; Cut 1 in Interfacing", sBodyText)
            ' Rain Hat prints two bullets, hood and band, each cut once in fashion fabric.
            Case Is = "Rain Hat"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Hood: Cut 1 in fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Band: Cut 1 in fashion fabric", sBodyText)
            ' Each Winter Hat bullet is one literal with the piece name and the instruction joined
            ' by a colon. Any spacing the page shows after the colon comes from the literal
            ' itself.
            Case Is = "Winter Hat"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Hat:Cut 1 in fashion fabric with the Center Front on the fold", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Hat Band:Cut 1 in fashion fabric with the Center Front on the fold", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Tie Ends:Cut 2 in fashion fabric", sBodyText)
            ' Both styles print the same six bullets. Giving one of them its own list means
            ' splitting this Case into two.
            Case Is = "Scalloped Clutch", "Scalloped Purse"
                ' The three tier bullets share one wording and differ only in the tier name,
                ' listed from upper to lower. Both scalloped styles reach these same calls.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Upper Tier: Cut 2 in fashion fabric; cut 2 in lining", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Middle Tier: Cut 2 in fashion fabric; cut 2 in lining", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Lower Tier: Cut 2 in fashion fabric; cut 2 in lining", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Coin Purse: Cut 2 in fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Lining: Cut 2 in fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Strap: Cut 1 in fashion fabric", sBodyText)
            ' Gathered Clutch prints four bullets, and each names its fashion-fabric, lining and
            ' interfacing counts in one string. A new material goes into each string, not into a
            ' new call.
            Case Is = "Gathered Clutch"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Body: Cut 2 in fashion fabric; cut 2 in lining; cut 2 in interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Bottom: Cut 1 in fashion fabric; cut 1 in lining; cut 1 in interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Side: Cut 2 in fashion fabric, cut 2 in lining; cut 2 in interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Top Band: Cut 4 in fashion fabric; cut 2 in interfacing", sBodyText)
            Case Is = "Clam Shell Purse"
                ' The leather-or-vinyl condition exists only in the bullet text. Nothing here
                ' checks what fabric the user chose, so this bullet always prints in full.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Clam Shell Purse: Cut 2 in fashion fabric; cut 2 in lining; cut 2 in interfacing if not using leather or vinyl", sBodyText)
            ' The Bow Top Bag list has four bullets, from body to bow. Only the body and handle
            ' mention interfacing.
            Case Is = "Bow Top Bag"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Body: Cut 2 in fashion fabric; cut 2 in lining fabric; cut 2 in interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Handle: Cut 2 in fashion fabric; cut 2 in interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Knot: Cut 2 in fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bow: Cut 2 in fashion fabric", sBodyText)
            ' Ruffle Bag writes seven bullets. The first six are fixed literals, and the seventh
            ' builds its text at run time from two SetUnitTextPositions results.
            Case Is = "Ruffle Bag"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Front: Cut 1 on fold in fashion fabric; cut 1 in lining; cut 1 in interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Back: Cut 1 on fold in fashion fabric; cut 1 in lining; cut 1 in interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Base: Cut 1 on fold in fashion fabric; cut 1 in lining; cut 1 in interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Band: Cut 1 in fashion fabric; cut 1 in interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Handle: Cut 1 in fashion fabric", sBodyText)
                ' The ruffle bullet comes just before the button loops. Moving the loop call above
                ' it changes the printed order, because bullets print in call order.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Ruffle: Cut 1 on fold in fashion fabric", sBodyText)
                ' Each SetUnitTextPositions call takes one length written two ways, one per unit.
                ' Changing one argument without the other makes the two units disagree. Here 1
                ' pairs with 2.5 and 3 pairs with 7.5, both a ratio of 2.5.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Button Loops: Cut 1 bias strip " & SetUnitTextPositions("1", "2.5") & " X " & SetUnitTextPositions("3", "7.5") & String.Empty, sBodyText)
            ' Reticule prints two bullets: four pieces with four linings, then a ruffle.
            Case Is = "Reticule"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Barrel Reticule: Cut 4; cut 4 in lining", sBodyText)
                ' "(Optional)" is only text. The ruffle bullet prints whether or not the user
                ' plans to add a ruffle.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Ruffle (Optional): Cut 2", sBodyText)
            ' Hand Warmer prints four bullets. The last gives no count or size and leaves the
            ' strap length to the user.
            Case Is = "Hand Warmer"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Muff Body: Cut 2; cut 2 in warm lining; cut 2 in batting", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Muff Pocket: Cut 1; cut 1 in lining", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Muff Flap: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Hanging Strap: cut desired length from cording or ribbon trim", sBodyText)
            ' Garment Bag appends six bullets: four cut pieces, then two notions with no cut
            ' count, the zipper and the ribbon.
            Case Is = "Garment Bag"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Garment Bag Lower Front and Back: Cut 4 of fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Garment Bag Upper Front and Back: Cut 4 of fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Garment Bag Top: Cut 2 of fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Garment Bag Side: Cut 2 of fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Long Zipper", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Short piece of Ribbon, if desired", sBodyText)
            ' Bottle Carrier and Yoga Mat Bag print the same second and third bullets and differ
            ' only in the first label. They are separate Cases, so a shared edit must be made in
            ' both.
            Case Is = "Bottle Carrier"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bottle Carrier Bag: Cut 1 in Fashion Fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
            ' "Neck Tie", "Bow Tie", "Tied Bow Tie" and "Ruffle Tie" all end in "Tie". Each Case
            ' matches the full name, so none of them catches another's style.
            Case Is = "Neck Tie"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Wide End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Narrow End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Neck Tie Facings: Cut 1 each of fashion fabric", sBodyText)
            Case Is = "Bow Tie"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bow Tie: Cut 4 in fashion fabric, 2 interfacing", sBodyText)
            ' Tied Bow Tie prints three cut pieces, then the snaps as a fourth bullet whose count
            ' is fixed text.
            Case Is = "Tied Bow Tie"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Tied Bow Tie: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Tied Bow Tie Knot: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Tied Bow Tie Neck Bank: Cut 2 of fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "5 small snaps", sBodyText)
            ' Cummerbund puts tab, belt and facing into one bullet with "1 each". Listing them
            ' separately would take three calls in place of this one.
            Case Is = "Cummerbund"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Pleated Section: Cut 1 in fashion fabric, 1 interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Side Panels: Cut 2 in fashion fabric, 2 interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Tab, Belt, and Facing: Cut 1 each in fashion fabric, 1 each interfacing", sBodyText)
            ' Locker Caddy lists the body, two pocket sizes and then the ribbon. Only the pieces
            ' carry a cut count.
            Case Is = "Locker Caddy"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Locker Caddy: Cut 2 fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Locker Caddy Short Pocket: Cut 3 fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Locker Caddy Tall Pocket: Cut 1 fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Ribbon for hangers", sBodyText)
            ' Chair Caddy covers three pocket sizes in a single bullet rather than one bullet per
            ' size.
            Case Is = "Chair Caddy"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Caddy: Cut 2 of fabric, 1 of interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Large, Medium, and Small Pockets: Cut 2 each of fabric, 1 each of interfacing", sBodyText)
            ' Laptop Case and Laptop Sleeve share a prefix but are matched as whole names, and
            ' they share no bullets.
            Case Is = "Laptop Case"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
                ' No length is printed for the webbing. The text sends the user to the dimension
                ' on the pattern piece instead.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Shoulder Strap: Cut webbing for straps to the dimension printed on the pattern piece", sBodyText)
                ' The zipper length is left to the user because it depends on the finished bag
                ' size, which this list does not compute.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Heavy Duty Zipper: length depends on finished length and width of bag", sBodyText)
            ' Laptop Sleeve prints two cut pieces, then the hook and loop tape as a bullet with no
            ' count.
            Case Is = "Laptop Sleeve"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Laptop Sleeve: Cut 2 of fabric, 1 of interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Right and Left Pockets: Cut 4 of fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Hook and Loop tape", sBodyText)
            ' Gadget Case prints five bullets. The last is a notion, and the four before it each
            ' give a fabric count and, except the body, an interfacing count.
            Case Is = "Gadget Case"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Case Body: Cut 2 of fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Case Flap: Cut 2 of fabric, one of interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Strap: Cut 4 of fabric, 2 of interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Small piece of Hook and Loop tape", sBodyText)
            ' The slash and spaces are part of this Case label. The style value has to match
            ' "Phone/MP3 Case" character for character to reach these two bullets.
            Case Is = "Phone/MP3 Case"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "MP3 Case: Cut 2 of fabric, 1 of interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
            ' Armband Case prints three bullets. Only the facing mentions interfacing, and only
            ' the armband is cut on the fold.
            Case Is = "Armband Case"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Armband Case: Cut 2 in Fashion Fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Facing: Cut 1; Cut 1 interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Armband: Cut 1 on fold", sBodyText)
            ' The drawstring bullet offers bought cord in the same text. No separate bullet or
            ' check covers that choice.
            Case Is = "Laundry Bag"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in lining", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Drawstring: Cut 2 in Fashion Fabric; or can be purchased cord", sBodyText)
            ' Formal Vest prints two bullets. Tab and belt share one, like the tab, belt and
            ' facing bullet in Cummerbund.
            Case Is = "Formal Vest"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Vest: Cut 2 in fashion fabric, 2 in lining, 2 interfacing", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Tab and Belt: Cut 1 each in fashion fabric, 1 each interfacing", sBodyText)
            ' Yoga Mat Bag mirrors Bottle Carrier above bullet for bullet apart from the first
            ' label.
            Case Is = "Yoga Mat Bag"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Yoga Mat Bag: Cut 1 in Fashion Fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
            ' Ruffle Tie prints two bullets, and both pieces are cut on the fold.
            Case Is = "Ruffle Tie"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Ruffle: Cut 1 on fold in fashion fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Neck Tie: Cut 1 on fold in fashion fabric", sBodyText)
            ' Bonnet lists two cut pieces first. Its third bullet is built at run time around a
            ' SetUnitTextPositions pair.
            Case Is = "Bonnet"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bonnet Back: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bonnet: Cut 2", sBodyText)
                ' 12 pairs with 30, the same ratio of 2.5 used for the button-loop strip.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Ribbon Ties: Cut 2 " & SetUnitTextPositions("12", "30") & String.Empty, sBodyText)
            ' Booties lists two fleece pieces, the top one cut on the fold, then the elastic as a
            ' fixed-text bullet.
            Case Is = "Booties"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Booties Bottom: Cut 2 in Polar Fleece type fabric", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Booties Top: Cut 2 on CF Fold in Polar Fleece type fabric", sBodyText)
                ' The half yard is plain text, not a unit pair, so it is not converted to the
                ' user's unit.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Elastic: 1/2 yd", sBodyText)
            ' The Bib's second bullet is built as "Double Fold Bias Tape: Cut " &
            ' SetUnitTextPositions("15", "38") & " for Neck and Ties". Whatever that call returns
            ' sits between the two fixed parts.
            Case Is = "Bib"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bib: Cut 2", sBodyText)
                ' 15 pairs with 38 rather than 37.5, so each pair is set by hand. A new pair
                ' cannot be derived from the others by one fixed factor; write both values out
                ' explicitly.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Double Fold Bias Tape: Cut " & SetUnitTextPositions("15", "38") & " for Neck and Ties", sBodyText)
            ' The slash is part of this Case label. The style value must carry "Diaper/Diaper
            ' Cover" exactly, slash included, to get these bullets.
            Case Is = "Diaper/Diaper Cover"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Diaper: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Soaker Pad: Cut 2", sBodyText)
                ' This is the same empty-text call used in Neck Roll. It adds a third item built
                ' from no text after the diaper and the soaker pad.
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, String.Empty, sBodyText)
            ' "Diaper Bag" and "Diaper Stacker" begin like "Diaper/Diaper Cover", but each Case
            ' compares the full string, so each reaches only its own list.
            Case Is = "Diaper Bag"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Front/Back: Cut 4", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Side: Cut 4", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Bottom: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Bag Side Pockets: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Strap: Cut 1 On Fold", sBodyText)
            ' Diaper Stacker prints base, body and top in that order, and only the body is cut on
            ' the fold.
            Case Is = "Diaper Stacker"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Stacker Base: Cut 1", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Stacker Body: Cut 1 on Fold", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Stacker Top: Cut 2", sBodyText)
            ' Disposal Cover prints two bullets, the cover and the ruffle.
            Case Is = "Disposal Cover"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Disposal Cover: Cut 1", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Ruffle: Cut 3", sBodyText)
            ' Changing Pad prints three bullets, each piece cut twice.
            Case Is = "Changing Pad"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Changing Pad: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Changing Pad Pocket: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Handle: Cut 2", sBodyText)
            ' Portable High Chair prints four bullets. Only the waist tie is cut on the fold.
            Case Is = "Portable High Chair"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Chair Top: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Chair Bottom: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Waist Tie: Cut 2 On Fold", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Adjustable Strap: Cut 2", sBodyText)
            ' Car Seat Cover is the last Case. After its bullets control leaves the Select, as it
            ' does after any other Case or when nothing matches.
            Case Is = "Car Seat Cover"
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Car Seat Cover: Cut 2", sBodyText)
                modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Face Cover: Cut 2", sBodyText)
        End Select
        ' This call pairs with CreateBulletListRowHTML at the top, and both run unconditionally,
        ' so each call to this Sub runs both even when no bullet is added. A Return or Exit Sub
        ' placed inside a Case would skip this call and leave sBodyText without what
        ' EndBulletListRowHTML adds.
        modHTML.EndBulletListRowHTML(sBodyText)

    End Sub

End Module
