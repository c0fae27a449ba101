''' <summary>
''' Builds guide-sheet image paths for historic garment styles and places them in the HTML output,
''' one routine for center front/back seams and one for shoulder and side seams. Both build file
''' names by joining style codes, closure abbreviations, hemline sweep text and fixed suffixes under
''' the guide sheet image root, then pass one or two paths to the placement helpers. The
''' module-level strings hold these pieces. sHemlineSweep is shared but comes from a different
''' source in each routine, and each routine sets it before use, so the two can be called in any
''' order.
''' </summary>
Module modGSHistoricImages
    ''' <summary>
    ''' sImageName holds the path for a single placed image; sImageName1 and sImageName2 hold the
    ''' paths for a placed pair.
    ''' </summary>
    Private sImageName As String
    Private sImageName1 As String
    Private sImageName2 As String
    Private sFStyle As String
    Private sBStyle As String
    Private sFClosure As String
    Private sBClosure As String
    Private sHemlineSweep As String

    ''' <summary>
    ''' Picks one or two center seam images from the front and back closure types, the center seam
    ''' flags and the lining setting.
    ''' </summary>
    Friend Sub HistoricUpperCenterSeamsPics()


        'get center seam style
        GetGSHistoricCenterSeams(sFStyle)
        ' The back style reuses the front style value, so front and back names differ only in
        ' closure folder, closure code and the CF/CB suffix.
        sBStyle = sFStyle
        sFClosure = GetGSHistoricCenterFrontClosureAbbr()
        sBClosure = GetGSHistoricCenterBackClosureAbbr()
        sHemlineSweep = GetGSHistoricHemlineSweep()

        ' A set center seam flag replaces that side's closure with "NC". Because of this, the ZIP
        ' and LAC branches below are only reached for a side whose flag is false.
        If gbGSFCenterSeam Then
            sFClosure = "NC"
        End If
        If gbGSBCenterSeam Then
            sBClosure = "NC"
        End If

        ' This runs before the branch tests, so a zipper of type 3 becomes SEP and never enters
        ' the ZIP branches. It falls to the LAC branch or the final branch instead.
        If sFClosure = "ZIP" And udtSetting.ZipperType = 3 Then
            sFClosure = "SEP"
        End If
        If sBClosure = "ZIP" And udtSetting.ZipperType = 3 Then
            sBClosure = "SEP"
        End If

        ' Each closure has its own folder. For example, an "NC" front gives GuideSheets &
        ' "HISTORIC\SEAMS\CENTERS\NC\".
        Dim sFClose As String = udtImagePath.GuideSheets & "HISTORIC\SEAMS\CENTERS\" & sFClosure & "\"
        Dim sBClose As String = udtImagePath.GuideSheets & "HISTORIC\SEAMS\CENTERS\" & sBClosure & "\"

        If sFClosure = "ZIP" And sBClosure = "ZIP" Then
            ' The file name repeats the closure code inside its folder. A zipped front with style
            ' X and sweep Y becomes ...\ZIP\ZIPXYCF.png.
            sImageName1 = sFClose & sFClosure & sFStyle & sHemlineSweep & "CF.png"
            sImageName2 = sBClose & sBClosure & sBStyle & sHemlineSweep & "CB.png"
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        ElseIf sFClosure = "ZIP" Then
            If gbGSBCenterSeam Then
                sImageName1 = sFClose & sFClosure & sFStyle & sHemlineSweep & "CF.png"
                sImageName2 = sBClose & sBClosure & sBStyle & sHemlineSweep & "CB.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Else
                sImageName = sFClose & sFClosure & sFStyle & sHemlineSweep & "CF.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "Center Front Seam")
            End If
        ElseIf sBClosure = "ZIP" Then
            If gbGSFCenterSeam Then
                sImageName1 = sFClose & sFClosure & sFStyle & sHemlineSweep & "CF.png"
                sImageName2 = sBClose & sBClosure & sBStyle & sHemlineSweep & "CB.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Else

                ' Lining value 2 adds a lining image whose name is the center back name with
                ' "Lining" inserted before "CB".
                If udtStyle.Lining = 2 Then
                    sImageName1 = sBClose & sBClosure & sBStyle & sHemlineSweep & "CB.png"
                    sImageName2 = sBClose & sBClosure & sBStyle & sHemlineSweep & "LiningCB.png"
                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Center Back Seam", "Lining Center Back Seam")

                Else
                    sImageName = sBClose & sBClosure & sBStyle & sHemlineSweep & "CB.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, "Center Back Seam")
                End If
            End If

        ElseIf sBClosure = "LAC" Then
            ' A laced back with a front center seam shows both sides. Without a front seam, only
            ' back images are placed.
            If gbGSFCenterSeam Then
                sImageName1 = sFClose & sFClosure & sFStyle & sHemlineSweep & "CF.png"
                sImageName2 = sBClose & sBClosure & sBStyle & sHemlineSweep & "CB.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Else
                If udtStyle.Lining = 2 Then
                    sImageName1 = sBClose & sBClosure & sBStyle & sHemlineSweep & "CB.png"
                    PlaceImageWithCaptionAboveHTML(sImageName1, "Center Back Seam")
                    ' The lined laced image is a fixed file in the LAC folder and does not depend
                    ' on style or sweep. It is placed as a second, separate captioned image.
                    sImageName2 = sBClose & "LACCenterSeamLined.png"
                    PlaceImageWithCaptionAboveHTML(sImageName2, "Center Back Seam")
                Else
                    sImageName = sBClose & sBClosure & sBStyle & sHemlineSweep & "CB.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, "Center Back Seam")

                End If

            End If
        Else
            ' This covers every case with no ZIP closure and no laced back. Images follow the
            ' center seam flags, and when neither flag is set nothing is placed.
            If gbGSFCenterSeam And gbGSBCenterSeam Then
                sImageName1 = sFClose & sFClosure & sFStyle & sHemlineSweep & "CF.png"
                sImageName2 = sBClose & sBClosure & sBStyle & sHemlineSweep & "CB.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            ElseIf gbGSFCenterSeam Then
                sImageName = sFClose & sFClosure & sFStyle & sHemlineSweep & "CF.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "Center Front Seam")
            ElseIf gbGSBCenterSeam Then
                sImageName = sBClose & sBClosure & sBStyle & sHemlineSweep & "CB.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "Center Back Seam")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Places side seam images, chosen first by gusset and then by the historic garment name.
    ''' </summary>
    Friend Sub HistoricShoulderSideseamPics()
        Dim sStyle As String = ""  'style 
        Dim sGusset As String = GetGSHistoricGussets()
        Dim sSleeveHem As String = ""


        ' Spaces are removed so the sleeve style can form part of a file name, for example "Sleeve
        ' 4" becomes "Sleeve4".
        Dim sSleeveStyle As String = Replace(udtStyleText.SleeveStyle, " ", String.Empty)
        GetGSHistoricSideseamStyles(sStyle)
        ' Here the sweep comes from the style text and overwrites the shared field.
        sHemlineSweep = udtStyleText.HemlineSweep

        ' Only sleeve seam values 8 and 9 add a suffix. Any other value leaves the suffix empty,
        ' so it adds nothing to the name.
        If udtStyle.SleeveSeam = 8 Then
            sSleeveHem = "SewnOn"
        End If
        If udtStyle.SleeveSeam = 9 Then
            sSleeveHem = "PinnedOn"
        End If

        ' With a gusset, every garment gets the same pair: the plain side seam image and the same
        ' name ending in "Gusset".
        If sGusset = "Gusset" Then
            sImageName1 = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & sHemlineSweep & ".png"
            sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & sHemlineSweep & sGusset & ".png"
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "No Gusset", "Gusset")
        Else
            Select Case udtStyleText.UStyle
                Case "11th Gown"
                    ' Pinned-on sleeves (9) leave the sleeve style out of the name. Every other
                    ' sleeve seam includes it.
                    If udtStyle.SleeveSeam = 9 Then
                        sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & sHemlineSweep & sSleeveHem & ".png"
                    Else
                        sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & sSleeveStyle & sHemlineSweep & sSleeveHem & ".png"
                    End If

                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Select Case udtStyleText.SleeveSeam
                        ' The facing image is added only when the sleeve seam text is Cut On or
                        ' Sewn On and the sleeve style text is exactly "Sleeve 4".
                        Case "Cut On", "Sewn On"
                            'add in divider and Sleeve 4 Facing image
                            If udtStyleText.SleeveStyle = "Sleeve 4" Then
                                InsertImageDivider()
                                sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Sleeve4Facing.png"
                                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                            End If
                    End Select


                ' This works like the 11th Gown case, except that the hemline sweep is left out of
                ' the name.
                Case "12th Early Gown"
                    If udtStyle.SleeveSeam = 9 Then
                        sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & sSleeveHem & ".png"
                    Else
                        sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & sSleeveStyle & sSleeveHem & ".png"
                    End If

                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Select Case udtStyleText.SleeveSeam
                        Case "Cut On", "Sewn On"
                            'add in divider and Sleeve 4 Facing image
                            If udtStyleText.SleeveStyle = "Sleeve 4" Then
                                InsertImageDivider()
                                sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Sleeve4Facing.png"
                                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                            End If
                    End Select

                ' These garments show the base side seam image beside a "Hem" variant. Sweep and
                ' sleeve settings are ignored.
                Case "12th Late Gown", "13th Gown", "14th Side Lace Gown", "14th Sideless Gown 1", "14th Sideless Gown 2",
                     "15th Houppelande", "Cyclas", "Surcote 1", "Pellison 1", "Pellison 2"


                    sImageName1 = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & ".png"
                    sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & "Hem.png"
                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

                ' These garments use only the base style image.
                Case "12th Bliaut Corsage", "15th Kirtle",
                     "Surcote 2", "16th Empire Gown", "19th Mid Gown 1", "Surcote 3", "Surcote 4"

                    sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


                Case Else

                    ' Every other garment uses the style plus the hemline sweep text.
                    sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & sHemlineSweep & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            End Select
        End If


    End Sub

End Module
