' Decides, for each garment region, whether the front and back pattern pieces get darts, princess
' seams, both or neither, and returns the answer through four ByRef Boolean flags. Each routine
' first clears all four flags. It then runs a chain of Select Case blocks over the shared style
' state (udtStyle, udtStyleText, udtGlobal, giGarmentType), and a later block can overwrite what
' an earlier one set. The upper and lower routines do not call each other. The historic pair
' matches period gown style names only and ignores the numeric dart codes.
Option Strict Off
Option Explicit On
Module modGSSettings

    ''' <summary>
    ''' Front darts follow NumFTorsoDarts &gt; 0 in both branches of the first Select, so here the
    ''' FDarts code only decides whether a front princess seam is added.
    ''' </summary>
    Friend Sub SetTMUpperDarts(ByRef bMakeDarts As Boolean, ByRef bMakePrincess As Boolean, ByRef bBMakeDarts As Boolean, ByRef bBMakePrincess As Boolean)
        bMakeDarts = False
        bBMakeDarts = False
        bMakePrincess = False
        bBMakePrincess = False

        ' For example, FDarts 2 with NumFTorsoDarts 0 gives a front princess seam without darts,
        ' while FDarts 0 with a count of 2 gives darts only.
        Select Case udtStyle.FDarts
            Case 1, 2, 3 ' Princess or Both Seamline Edge
                bMakePrincess = True
                If udtStyle.NumFTorsoDarts > 0 Then bMakeDarts = True
            Case Else
                If udtStyle.NumFTorsoDarts > 0 Then bMakeDarts = True
        End Select

        ' Back codes 1 to 4 and 9 make back darts whatever the torso dart count is. Codes 5, 6 and
        ' 8 add a back princess seam and add darts only when NumBTorsoDarts is above zero.
        Select Case udtStyle.BDarts
            Case 9 ' double princess
                bBMakeDarts = True
            Case 1, 2, 3, 4 ' add back darts
                bBMakeDarts = True
            Case 5, 6, 8 'SS Deco, Empire or Back No Wb Princess
                bBMakePrincess = True
                If udtStyle.NumBTorsoDarts > 0 Then bBMakeDarts = True
            Case Else
                If udtStyle.NumBTorsoDarts > 0 Then bBMakeDarts = True
        End Select

        ' Style names are checked last, so they override the code-based results. The Box group
        ' clears front darts and back princess but keeps back darts and front princess as already
        ' set.
        Select Case udtStyleText.UStyle
            Case "Panel", "Panel Shirt", "Blazer"
                bMakeDarts = True
                bMakePrincess = False
            Case "Box", "Cape", "Hooded Wrap", "Bolero"
                bMakeDarts = False
                bBMakePrincess = False
        End Select

    End Sub

    ''' <summary>
    ''' Here front codes other than 0 and 100 leave both front flags False. A front princess seam
    ''' can then come only from the style-name blocks or the ProgramFlag 3 block below.
    ''' </summary>
    Friend Sub SetUpperDarts(ByRef bMakeDarts As Boolean, ByRef bMakePrincess As Boolean, ByRef bBMakeDarts As Boolean, ByRef bBMakePrincess As Boolean)
        bMakeDarts = False
        bBMakeDarts = False
        bMakePrincess = False
        bBMakePrincess = False

        Select Case udtStyle.FDarts
            Case 0
                If udtStyle.NumFTorsoDarts > 0 Then bMakeDarts = True
            Case 100 ' simple darts
                bMakeDarts = True
        End Select

        Select Case udtStyle.BDarts
            Case 0
                If udtStyle.NumBTorsoDarts > 0 Then bBMakeDarts = True
            Case 1, 2, 3, 4, 9, 8 ' add back darts
                bBMakeDarts = True
            ' Back code 100 needs more than one back torso dart before darts join the princess
            ' seam. NumBTorsoDarts 1 gives princess only, and 2 gives both.
            Case 100
                bBMakePrincess = True
                If udtStyle.NumBTorsoDarts > 1 Then bBMakeDarts = True
            Case 5, 6, 7
                ' do nothing
        End Select

        'double check on translate and adjust
        Select Case udtStyleText.UStyle
            ' Each named style below forces the listed flags and leaves the others as the dart
            ' codes set them. VB runs only the first Case that matches.
            Case "Sari Blouse Sundress" 'formal princess not assigned yet
                bMakeDarts = True
                bBMakeDarts = False
                bMakePrincess = False
                bBMakePrincess = True
            Case "Bustier" 'no f/b darts are princess
                bMakeDarts = False
                bBMakeDarts = False
                bMakePrincess = False
                bBMakePrincess = False
            ' Only the front flags are cleared, so the back flags keep what the BDarts code
            ' produced.
            Case "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center"
                bMakeDarts = False
                bMakePrincess = False

            ' Blazer is matched here, so it gets both front and back darts and no front princess.
            Case "Blazer"
                bMakeDarts = True
                bBMakeDarts = True
                bMakePrincess = False
            Case "Panel", "Panel Shirt", "Blazer"
                bMakeDarts = True
                bMakePrincess = False
            Case "Flapper", "Camisole"
                Select Case udtStyle.FDarts
                    Case 100 'princess check
                        bMakeDarts = True
                End Select
            Case "Criss Cross", "Twist"
                bMakeDarts = False
            Case "Pleated", "Inset Yoke"
                bMakeDarts = False
            ' Only the dart flags are cleared for these styles. Any princess flag set by code 100
            ' survives.
            Case "Ballerina", "Crossover", "Banded Tank", "Belted", "Bolero", "Casual", "Caftan", "Cape", "Capelet", "Casual Shirt", "Deco", "Empire Peasant", "Hooded Wrap", "Hoodie", "Layered Cape", "Pleated Capelet", "Oversized", "Oversized Shirt", "Peasant", "Puzzle", "Slant Seam", "Ribbing Inset", "Shrug", "Sports Top", "Sweatshirt", "Swing", "Tank", "Tent", "Warm Up"
                bMakeDarts = False
                bBMakeDarts = False
            ' With FDarts 100, the first Select already set front darts, so a Bandeau ends up with
            ' both front darts and a front princess seam.
            Case "Bandeau"
                If udtStyle.FDarts = 100 Then bMakePrincess = True
                If udtStyle.BDarts = 100 Then bBMakePrincess = True
            ' All four flags are set outright, so the numeric dart codes have no effect for these
            ' two styles.
            Case "Sari Blouse Strapless", "Princess"
                bMakeDarts = False
                bBMakeDarts = False
                bMakePrincess = True
                bBMakePrincess = True
        End Select

        ' The bodice style is checked after the upper style. A Ballerina or Crossover bodice
        ' therefore clears darts even when the upper style or dart codes turned them on.
        Select Case udtStyleText.BodiceStyle
            Case "Ballerina", "Crossover"
                bMakeDarts = False
                bBMakeDarts = False
            Case "Bandeau"
                If udtStyle.FDarts = 100 Then bMakePrincess = True
                If udtStyle.BDarts = 100 Then bBMakePrincess = True
        End Select

        ' This check comes after every style override. With ProgramFlag 5 and a panel style it
        ' removes the front darts and princess whatever was chosen above, and it leaves the back
        ' flags alone.
        If udtGlobal.ProgramFlag = 5 Then
            If udtStyle.PanelStyle > 0 Then
                'remove darts from half slips
                bMakeDarts = False
                bMakePrincess = False
            End If
        End If

        ' This block runs last and only sets flags to True. It can restore a princess seam or
        ' darts that a style-name block cleared. Front darts here need more than one front torso
        ' dart, so NumFTorsoDarts 1 with FDarts 3 gives princess only.
        If udtGlobal.ProgramFlag = 3 Then
            Select Case udtStyle.FDarts
                Case 1, 2, 3, 4  ' princess or both
                    bMakePrincess = True
                    If udtStyle.NumFTorsoDarts > 1 Then bMakeDarts = True
            End Select
            Select Case udtStyle.BDarts
                Case 5, 6  'back princess
                    bBMakePrincess = True
                    If udtStyle.NumBTorsoDarts > 1 Then bBMakeDarts = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' The garment type picks which style list applies. Garment types not listed keep all four
    ''' flags False. The final HemlineSweep check can still clear the dart flags for any garment
    ''' type.
    ''' </summary>
    Friend Sub SetLowerDarts(ByRef bMakeLowerDarts As Boolean, ByRef bMakeLowerPrincess As Boolean, ByRef bBMakeLowerDarts As Boolean, ByRef bBMakeLowerPrincess As Boolean)
        bMakeLowerDarts = False
        bBMakeLowerDarts = False
        bMakeLowerPrincess = False
        bBMakeLowerPrincess = False

        Select Case giGarmentType
            Case 3, 5, gtPMB08
                Select Case udtStyleText.LStyle
                    Case "A-Line", "Classic", "Culottes", "Flounced", "Pleated", "Scarf Hem", "Trouser Pleats", "Wrap", "Yoked", "Bubble"
                        ' Only lengths 1 to 3 get darts for these styles. The front and back waist
                        ' dart counts are tested separately, so a front count of 2 and a back
                        ' count of 0 gives front darts only.
                        Select Case udtStyle.ULength
                            Case 1, 2, 3
                                If udtStyle.NumFWaistDarts > 0 Then bMakeLowerDarts = True
                                If udtStyle.NumBWaistDarts > 0 Then bBMakeLowerDarts = True
                        End Select
                    Case "Inset Hem"
                        ' Inset Hem ignores length and dart counts. The Back Panel option swaps
                        ' front darts for a front princess seam.
                        If udtStyleText.InsetPleats = "Back Panel" Then
                            bMakeLowerPrincess = True
                            bBMakeLowerDarts = True
                        Else
                            bMakeLowerDarts = True
                            bBMakeLowerDarts = True
                        End If
                    Case "Princess"
                        Select Case udtStyle.ULength
                            Case 1, 2, 3
                                bMakeLowerPrincess = True
                                bBMakeLowerPrincess = True
                        End Select
                End Select
            Case 6
                Select Case udtStyleText.LStyle
                    Case "Contoured"
                        bMakeLowerDarts = True
                        bBMakeLowerPrincess = True
                    Case "Princess", "Side Panel", "12 Gore"
                        bMakeLowerPrincess = True
                        bBMakeLowerPrincess = True
                    Case "Sailor"
                        bMakeLowerPrincess = True
                        bBMakeLowerDarts = True
                    Case "Wrap Over"
                        bMakeLowerDarts = False
                        bBMakeLowerDarts = True
                    Case "Trouser Pleats"
                        bMakeLowerDarts = True
                        bBMakeLowerDarts = True
                    Case "Classic", "Convertible", "No Sideseam", "Boyfriend", "No Ss Boyfriend", "Culottes"
                        ' LWaist picks the sides: 5 gives back darts only, 4 gives front only,
                        ' 100, 1 and 6 give both, and 2 and 3 give none. LDarts 100 turns cases 5,
                        ' 4, 100, 1 and 6 into princess seams on both sides. For example, LWaist 4
                        ' with LDarts 0 gives front darts only.
                        Select Case udtStyle.LWaist
                            Case 5 'SJ DP Front BW Back
                                If udtStyle.LDarts = 100 Then
                                    bMakeLowerPrincess = True
                                    bBMakeLowerPrincess = True
                                Else
                                    bMakeLowerDarts = False
                                    bBMakeLowerDarts = True
                                End If
                            Case 4 'singel darts
                                If udtStyle.LDarts = 100 Then
                                    bMakeLowerPrincess = True
                                    bBMakeLowerPrincess = True
                                Else
                                    bMakeLowerDarts = True
                                    bBMakeLowerDarts = False
                                End If
                            Case 100, 1, 6 ' darts
                                If udtStyle.LDarts = 100 Then
                                    bMakeLowerPrincess = True
                                    bBMakeLowerPrincess = True
                                Else
                                    bMakeLowerDarts = True
                                    bBMakeLowerDarts = True
                                End If
                            Case 2, 3
                        End Select
                End Select
            Case 8, gtPMB06
                Select Case udtStyleText.LStyle
                    Case "Asymmetrical"
                        bMakeLowerDarts = False
                        bBMakeLowerDarts = False
                    Case "Contoured", "Side Panel"
                        bMakeLowerPrincess = True
                        bBMakeLowerPrincess = True
                    Case "Trouser Pleats"
                        bMakeLowerDarts = False
                        bBMakeLowerDarts = True
                    Case "Classic", "Flounced", "Gored", "Scarf Hem", "Yoked", "A-Line", "Sarong", "Trumpet"
                        Select Case udtStyle.LWaist
                            Case 5 'SJ DL Front BW Back
                                ' Gored and Trumpet become princess seams on both sides for every
                                ' listed LWaist value. The other styles follow the same pattern as
                                ' above: 5 gives back only, 4 gives front only, 1, 2, 6 and 100
                                ' give both.
                                If udtStyleText.LStyle = "Gored" OrElse udtStyleText.LStyle = "Trumpet" Then
                                    bMakeLowerPrincess = True
                                    bBMakeLowerPrincess = True
                                Else
                                    bMakeLowerDarts = False
                                    bBMakeLowerDarts = True
                                End If
                            Case 4 'singel darts
                                If udtStyleText.LStyle = "Gored" OrElse udtStyleText.LStyle = "Trumpet" Then
                                    bMakeLowerPrincess = True
                                    bBMakeLowerPrincess = True
                                Else
                                    bMakeLowerDarts = True
                                    bBMakeLowerDarts = False
                                End If
                            Case 1, 2, 6, 100
                                Select Case udtStyleText.LStyle
                                    Case "Inset Panel"
                                        bMakeLowerDarts = False
                                        bBMakeLowerDarts = True
                                    Case "Gored", "Trumpet"
                                        bMakeLowerPrincess = True
                                        bBMakeLowerPrincess = True
                                    Case Else
                                        bMakeLowerDarts = True
                                        bBMakeLowerDarts = True
                                End Select
                            ' LWaist 3 gives nothing for styles other than Gored and Trumpet.
                            Case 3
                                Select Case udtStyleText.LStyle
                                    Case "Gored", "Trumpet"
                                        bMakeLowerPrincess = True
                                        bBMakeLowerPrincess = True
                                End Select
                        End Select
                End Select
        End Select
        ' This check sits outside the garment-type Select, so it applies to every garment type. A
        ' sweep of 2 removes both dart flags unless the style is A-Line, and the princess flags
        ' are kept.
        If udtStyle.HemlineSweep = 2 Then
            If udtStyleText.LStyle = "A-Line" Then
                'do nothing
            Else
                bBMakeLowerDarts = False
                bMakeLowerDarts = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Style names not listed here leave all four flags False. Each gown is mapped directly to the
    ''' seams it uses, without looking at dart codes or counts.
    ''' </summary>
    Friend Sub SetHistoricUpperDarts(ByRef bMakeDarts As Boolean, ByRef bMakePrincess As Boolean, ByRef bBMakeDarts As Boolean, ByRef bBMakePrincess As Boolean)
        bMakeDarts = False
        bBMakeDarts = False
        bMakePrincess = False
        bBMakePrincess = False

        Select Case udtStyleText.UStyle
            Case "19th Late Gown"
                bMakePrincess = True
                bBMakePrincess = True
            Case "19th Mid Gown 1"
                bMakeDarts = True
                bMakePrincess = True
            Case "17th Early Gown 2", "17th Mid Gown"
                bBMakePrincess = True
            Case "15th Late Gown", "16th Early Gown", "16th Late Gown"
                bMakeDarts = True
            Case "16th Mid Gown", "19th Mid Gown 2"
                bMakePrincess = True
            Case "15th Kirtle"
                bMakePrincess = True
                bBMakePrincess = True
            Case "Combination"
                bMakeDarts = True
        End Select


    End Sub

    ''' <summary>
    ''' Selection uses the upper style name, UStyle, rather than LStyle. Only Petticoat Bustle gets
    ''' lower darts, on both front and back, and no style gets lower princess seams.
    ''' </summary>
    Friend Sub SetHistoricLowerDarts(ByRef bMakeLowerDarts As Boolean, ByRef bMakeLowerPrincess As Boolean, ByRef bBMakeLowerDarts As Boolean, ByRef bBMakeLowerPrincess As Boolean)
        bMakeLowerDarts = False
        bBMakeLowerDarts = False
        bMakeLowerPrincess = False
        bBMakeLowerPrincess = False

        Select Case udtStyleText.UStyle
            Case "Petticoat Bustle"
                bMakeLowerDarts = True
                bBMakeLowerDarts = True
        End Select

    End Sub


End Module
