' Builds the guidesheet's notion sections for historic styles by appending HTML to the caller's
' body text. The style's front and back closures from udtStyle are first mapped to notion kinds.
' Each side whose kind is above zero then gets a divider, a heading and a one-item bullet list.
' Button sizes come from udtSetting and the unit settings in udtGlobal.
Imports DorriVan.modPattern
Imports DorriVan.modStructures

Partial Module modGSHistoricNumToCut

    'column span for gathering directions
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' sBodyText is passed ByRef, so each helper call below adds to the same text in call order.
    ''' </summary>
    Friend Sub HistoricGetNotions(ByRef sBodyText As String)
        'purpose: to list the notions required to create garment based on style
        'used in: guidesheets
        'parameters sBodyText (in) -- string to modify

        Dim iFrontNotionsType, iFrontNotionsValue, iBackNotionsType, iBackNotionsValue As Integer

        'gather front notion information
        Select Case udtStyle.UClosure
            ' Only buttons and grommets map to a front notion; every other upper closure sets
            ' FrontNotions.None.
            Case StyleUClosure.UCButtons
                iFrontNotionsType = FrontNotions.Buttons
            Case StyleUClosure.UCGrommets
                iFrontNotionsType = FrontNotions.Grommets
            Case Else
                iFrontNotionsType = FrontNotions.None
        End Select

        'gather back notion information
        Select Case udtStyle.BClosure
            ' With no Case Else, any other back closure leaves iBackNotionsType at its Integer
            ' default of zero, so no back section is written.
            Case StyleBClosure.BCButtons
                iBackNotionsType = BackNotions.Buttons
            Case StyleBClosure.BCHookAndEye
                iBackNotionsType = BackNotions.HookEye
            Case StyleBClosure.BCGrommets
                iBackNotionsType = BackNotions.Grommets
        End Select

        ' The row must be opened before its item and closed after it, so the front table is
        ' complete before the back section begins.
        If iFrontNotionsType > 0 Then
            'divider and heading
            InsertImageDivider()
            ' The heading goes in first; the row opened next spans the module's sColSpan of three
            ' columns.
            InsertGSHeadingHTML("Front Notions", sBodyText)

            'begin outer table
            CreateBulletListRowHTML(sColSpan, sBodyText)

            'generate bullet list
            Select Case iFrontNotionsType
                Case FrontNotions.Zipper
                    'zipper
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Zipper Length:  " & iFrontNotionsValue & " " & udtGlobal.sUnitsAbr.ToLower() & String.Empty, sBodyText)
                ' The size is ButtonWidth scaled by dUnits and passed through RoundNum, followed
                ' by the lowercased unit abbreviation.
                Case FrontNotions.Buttons
                    'buttons
                    'historical
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Button Size:  " & RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits) & " " & udtGlobal.sUnitsAbr.ToLower() & String.Empty, sBodyText)
                Case FrontNotions.Grommets
                    'Grommets
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Grommets and cording for lacing", sBodyText)
                Case FrontNotions.HookEye
                    'Hook Eye
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Hook and eye tape", sBodyText)
            End Select

            'end table
            EndBulletListRowHTML(sBodyText)
        End If

        ' The back section repeats the front layout, so both can appear one after the other in the
        ' same body text.
        If iBackNotionsType > 0 Then
            'divider and heading
            InsertImageDivider()
            InsertGSHeadingHTML("Back Notions", sBodyText)

            'begin outer table
            CreateBulletListRowHTML(sColSpan, sBodyText)

            'generate bullet list
            Select Case iBackNotionsType
                Case BackNotions.Zipper
                    'zipper
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Zipper Length:  " & iBackNotionsValue & " " & udtGlobal.sUnitsAbr.ToLower() & String.Empty, sBodyText)
                ' Back buttons show the same size as front buttons, since both read the single
                ' udtSetting.ButtonWidth.
                Case BackNotions.Buttons
                    'buttons
                    'historical
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Button Size:  " & RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits) & " " & udtGlobal.sUnitsAbr.ToLower() & String.Empty, sBodyText)
                Case BackNotions.Grommets
                    'grommets
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Grommets and cording for lacing", sBodyText)
                Case BackNotions.HookEye
                    'hook and eye
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Hook and eye tape", sBodyText)
            End Select

            'end table
            EndBulletListRowHTML(sBodyText)
        End If


    End Sub

End Module
