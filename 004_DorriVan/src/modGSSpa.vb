' Writes guide-sheet HTML for spa accessory patterns, one method per item: bath wrap, neck roll,
' neck pillow, eye mask, bath mitt and turban. Each method advances the step counter and builds a
' title of "Sew " plus the current style name. It then inserts a divider and the title and wraps a
' fixed list of instructions in one numbered list row appended to the caller's sBodyText. None of
' these methods branches on settings or places a picture. Apart from the title, the only variable
' text is measurements returned by SetUnitTextPositions.
Option Explicit On

Imports DorriVan.modGuideSheets
Imports DorriVan.modGSHTML

Module modGSSpa

#Region "Declarations"

    'Private Declarations
    Dim sStepTitle As String
    ''' <summary>
    ''' Column span given to every numbered list row written in this module.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#End Region

    ''' <summary>
    ''' Writes the whole bath wrap in one step; for a style named Bath Wrap the title reads Sew Bath
    ''' Wrap.
    ''' </summary>
    Friend Sub SewBathWrap(ByRef sBodyText As String)

        ' As in the collection steps, the counter is advanced before InsertStepTitleHTML is
        ' called.
        giStepCounter = giStepCounter + 1
        ' The heading follows whatever name UStyle holds, so renaming the style changes the title.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The row opened here must be closed by EndNumberedListRowHTML after the last item.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' SetUnitTextPositions receives both figures, 1 and 2.5, and its returned text is spliced
        ' into the otherwise fixed sentence.
        AppendNumberedListItemHTML("Fold Casing along fold line on Back. Stitch. Stitch again " &
            SetUnitTextPositions("1", "2.5") & " from fold. Thread elastic thru each casing and baste at each end.", sBodyText)

        AppendNumberedListItemHTML("Finish raw edges on Front opening and Front arm curve with zig-zag stitching or serging. " &
            "Turn under and stitch in place.", sBodyText)

        AppendNumberedListItemHTML("Stitch Front to Back at side seams. Hem bottom of wrap.", sBodyText)

        AppendNumberedListItemHTML("Fold each Strap in half lengthwise and stitch along long edge. Turn right sides out and press.", sBodyText)

        AppendNumberedListItemHTML("Stitch 1 Strap to each Front at shoulders.", sBodyText)

        AppendNumberedListItemHTML("Lay Belt pieces right sides together and stitch along one short edge. Press seam open.", sBodyText)

        AppendNumberedListItemHTML("Fold Belt in half lengthwise and stitch along both short ends and along long end, leaving an opening in " &
            "the center to turn.", sBodyText)

        AppendNumberedListItemHTML("Turn Belt right sides out and press.", sBodyText)

        AppendNumberedListItemHTML("Place Belt on Bath Wrap where indicated, having center of Belt on Center back and with the opening toward the Bath Wrap. " &
            "Stitch Belt in place where indicated.", sBodyText)

        ' Closes the row; no picture is placed for this step.
        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Neck roll: three pieces joined by two notch-to-notch seams, then a closing seam with a
    ''' turning gap.
    ''' </summary>
    Friend Sub SewNeckRoll(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Lay 2 Neck Roll pieces rights sides together, matching notches and having raw edges even. " &
            "Stitch from one side notch to the other along one side of the Neck Roll.", sBodyText)

        AppendNumberedListItemHTML("Lay remaining Neck Roll piece rights sides together on one of the previously stitched Neck Roll pieces, " &
            "matching notches and having raw edges even. Stitch from one side notch to the other, taking care to just meet the previous stitching.", sBodyText)

        ' The gap size comes from SetUnitTextPositions with 4 and 10, the same pair the neck
        ' pillow uses.
        AppendNumberedListItemHTML("Match the remaining raw edges and stitch, leaving a " & SetUnitTextPositions("4", "10") &
            " opening in the center to turn.", sBodyText)

        AppendNumberedListItemHTML("Turn the Neck Roll right sides out and stuff as full as desired. Whip stitch opening closed.", sBodyText)

        ' The strap instruction is always emitted; the sentence itself makes the strap optional.
        AppendNumberedListItemHTML("If Strap is desired, fold in half lengthwise and stitch all around, leaving an opening " &
            "in the middle of the long edge to turn. " &
            "Turn right sides out, press, and whip stitch opening closed. Hand stitch in place on Neck Roll where desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Neck pillow: one seam all around with a turning gap, then stuffing and closing.
    ''' </summary>
    Friend Sub SewNeckPillow(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Place Neck Pillow pieces right sides together having raw edges even. Stitch all around, leaving a " &
            SetUnitTextPositions("4", "10") &
            " opening on one edge to turn.", sBodyText)

        AppendNumberedListItemHTML("Turn Neck Pillow right sides out. Stuff with fiberfill to desired fullness.", sBodyText)

        AppendNumberedListItemHTML("Slipstich opening closed.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Eye mask: join mask and lining, turn, and attach elastic; no measurement text, so
    ''' SetUnitTextPositions is not called.
    ''' </summary>
    Friend Sub SewEyeMask(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Lay eye mask and lining right sides together. Stitch around, leaving opening to turn.", sBodyText)

        AppendNumberedListItemHTML("Turn eye mask right sides out. Press. Top stitch if desired.", sBodyText)

        AppendNumberedListItemHTML("Cut elastic length needed to fit around head. Stitch ends to each side of mask.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Bath mitt: build two padded stacks, join them, make and insert the lining, then bind the
    ''' wrist.
    ''' </summary>
    Friend Sub SewBathMitt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Stack 1 Mitt fashion fabric piece right side down and 2 Cotton Batting pieces. Pin or baste layers together. " &
            "Repeat with remain fashion fabric and batting pieces.", sBodyText)

        AppendNumberedListItemHTML("Lay Mitt sections with fashion fabric together. Stitch all around leaving wrist open. Turn right sides out.", sBodyText)

        AppendNumberedListItemHTML("Lay Lining pieces right sides together. Stitch all around, leaving wrist open. Turn right sides out.", sBodyText)

        AppendNumberedListItemHTML("Slip Lining into Mitt. Stitch bias binding around wrist opening, encasing all layers. " &
            "Make hanging loop with bias tape and stitch in place as desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Turban: one curved seam that catches the folded elastic, then a hem and a button.
    ''' </summary>
    Friend Sub SewTurban(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Lay Turban right sides together with raw edges even. Fold elastic in half and slip between pieces " &
            "at the narrow end of Turban. Stitch along curved edge, catching elastic in the seam. Turn right sides out.", sBodyText)

        AppendNumberedListItemHTML("Hem opening of Turban.", sBodyText)

        AppendNumberedListItemHTML("Stitch button to wide end of Turban over seam.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

    End Sub

End Module
