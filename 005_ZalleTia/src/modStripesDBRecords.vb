''' <summary>
''' Manages stripe and plaid patterns: it validates the stripe form into the shared udtStripe
''' structure, stores that structure as one row per name in the Stripes table of a SQL Server
''' Compact database, reads it back, and draws it with gActiveCAD either as a single repeat preview
''' or tiled across a layout. udtStripe is the hub: CheckStripesInput and LoadStripesRecord fill it,
''' UpdateStripeRecord and the drawing routines read it, and ClearStripes resets it. Every database
''' call matches rows by udtStripe.StripePlaidName, so that name must be set before a lookup, save
''' or delete. Saving runs AddStripeRecord, which inserts the name and then calls UpdateStripeRecord
''' to write the other columns, which in turn refreshes the list box. Repeat sizes are kept divided
''' by udtGlobal.dUnits, while individual stripe positions are kept as typed and divided only at
''' draw time.
''' </summary>
Module modStripesDBRecords

    ''' <summary>
    ''' Message text shared by every dialog in this module; each method sets it just before calling
    ''' CustomBox, so its value between calls carries no meaning.
    ''' </summary>
    Dim sMsg As String
    ''' <summary>
    ''' Holds the latest CustomBox answer; only SaveStripe reads it, once for the save prompt and
    ''' again for the overwrite prompt.
    ''' </summary>
    Dim iResponse As Integer


    ''' <summary>
    ''' Validates the stripe form field by field in a fixed order: name, repeat length, repeat
    ''' width, horizontal count, vertical count, then each vertical slot and each horizontal slot.
    ''' The first failing field shows a message and the result is False. Fields that passed before
    ''' it have already been copied into udtStripe, so a failed call still changes that structure.
    ''' Returns True only when every check passes. Numeric fields go through CDbl or CInt, which
    ''' raise on non-numeric text, and nothing in this function catches that.
    ''' </summary>
    Friend Function CheckStripesInput() As Boolean
        Dim bOK As Boolean
        Dim i As Integer = 0

        ' Starts True and is only ever set to False, so the result records whether any check
        ' failed.
        bOK = True

        ' Check to make sure that valid stripe/plaid name was entered.
        If frmStripes.txtStripeName.Text = "" Then
            sMsg = "Please enter a stripe/plaid name."
            CustomBox(sMsg, MsgBoxOk)
            bOK = False
        Else
            ' Stored exactly as typed; SaveStripe trims the name only when it adds a new record.
            udtStripe.StripePlaidName = frmStripes.txtStripeName.Text

            ' Check to make sure repeat length is not a zero entry
            If frmStripes.txtRepeatLength.Text = "" Or frmStripes.txtRepeatLength.Text = "0" Then
                sMsg = "Please enter a repeat length."
                CustomBox(sMsg, MsgBoxOk)
                frmStripes.txtRepeatLength.Focus()
                bOK = False
            Else
                ' Stored divided by udtGlobal.dUnits. For example, with dUnits 2, typing 12 stores
                ' 6; LoadStripePlaid multiplies it back for display.
                udtStripe.StripeRepeatLength = CDbl(frmStripes.txtRepeatLength.Text) / udtGlobal.dUnits

                ' Check to make sure repeat width is not a zero entry
                If frmStripes.txtRepeatWidth.Text = "" Or frmStripes.txtRepeatWidth.Text = "0" Then
                    sMsg = "Please enter a repeat width."
                    CustomBox(sMsg, MsgBoxOk)
                    frmStripes.txtRepeatWidth.Focus()
                    bOK = False
                Else
                    ' Same conversion as the repeat length. ShowStripePlaid later compares each
                    ' stripe position, divided by dUnits, against this stored value, e.g. a
                    ' position of 10 with dUnits 2 gives 5, which fits a stored width of 6.
                    udtStripe.StripeRepeatWidth = CDbl(frmStripes.txtRepeatWidth.Text) / udtGlobal.dUnits

                    ' Check number of horizontal stripe designation.  Must be a minimum value of zero.
                    If frmStripes.txtNumHStripes.Text = "" OrElse (CInt(frmStripes.txtNumHStripes.Text) > 0 And frmStripes.txtNumHStripes.Text = "0") Then
                        sMsg = "Please enter the number of horizontal stripes."
                        CustomBox(sMsg, MsgBoxOk)
                        frmStripes.txtNumHStripes.Focus()
                        bOK = False
                    Else
                        udtStripe.NumHorzStripes = CInt(frmStripes.txtNumHStripes.Text)

                        ' Check number of veritcal stripe designation.  Must be a minimum value of zero.
                        If frmStripes.txtNumVStripes.Text = "" OrElse (CInt(frmStripes.txtNumVStripes.Text) > 0 And frmStripes.txtNumVStripes.Text = "0") Then
                            sMsg = "Please enter the number of vertical stripes."
                            CustomBox(sMsg, MsgBoxOk)
                            frmStripes.txtNumVStripes.Focus()
                            bOK = False
                        Else
                            udtStripe.NumVertStripes = CInt(frmStripes.txtNumVStripes.Text)

                            ' Check to make sure all stripes entries are complete

                            'Check vertical stripes
                            For i = 0 To udtStripe.NumVertStripes - 1
                                If txtStripeWidth(i).Text <> "" Then
                                    ' Stored as typed, not divided by dUnits; the drawing routines
                                    ' do that division.
                                    udtStripe.StripeWidth(i) = CDbl(txtStripeWidth(i).Text)
                                Else
                                    sMsg = "Please complete dimensions for vertical stripes."
                                    CustomBox(sMsg, MsgBoxOk)
                                    bOK = False
                                    ' GoTo skips all remaining checks, including the whole
                                    ' horizontal loop, so the result stays False.
                                    GoTo CheckStripesInputExit
                                End If

                                ' White marks an unset slot, because ClearStripes and
                                ' EnableStripeTextBoxes set unused slots to Color.White. The R, G
                                ' and B test is needed too, because a Color built from numbers,
                                ' such as one read back with Color.FromArgb, does not equal the
                                ' named Color.White even with identical channels; the test also
                                ' catches white at any alpha.
                                If cboWidthColor(i).Color = Color.White Or (cboWidthColor(i).Color.R = 255 And cboWidthColor(i).Color.G = 255 And cboWidthColor(i).Color.B = 255) Then
                                    sMsg = "Please complete color selections for vertical stripes.  White cannot be selected as a color."
                                    CustomBox(sMsg, MsgBoxOk)
                                    bOK = False
                                    GoTo CheckStripesInputExit
                                End If
                                udtStripe.WidthColor(i) = cboWidthColor(i).Color
                            Next

                            'Check horizontal stripes
                            i = 0
                            ' Horizontal slots follow the same rules as the vertical ones. Exit
                            ' For here has the same effect as the GoTo above, since nothing
                            ' follows this loop before the exit label.
                            For i = 0 To udtStripe.NumHorzStripes - 1
                                If txtStripeLength(i).Text <> "" Then
                                    udtStripe.StripeLength(i) = CDbl(txtStripeLength(i).Text)
                                Else
                                    sMsg = "Please complete dimensions for horizontal stripes."
                                    CustomBox(sMsg, MsgBoxOk)
                                    bOK = False
                                    Exit For
                                End If

                                If cboLengthColor(i).Color = Color.White Or (cboLengthColor(i).Color.R = 255 And cboLengthColor(i).Color.G = 255 And cboLengthColor(i).Color.B = 255) Then
                                    sMsg = "Please complete color selections for horizontal stripes.  White cannot be selected as a color."
                                    CustomBox(sMsg, MsgBoxOk)
                                    bOK = False
                                    Exit For
                                End If
                                udtStripe.LengthColor(i) = cboLengthColor(i).Color
                            Next
                        End If
                    End If
                End If
            End If
        End If
' Reached both by falling through the nested checks and by the GoTo in the vertical loop.
CheckStripesInputExit:
        CheckStripesInput = bOK

    End Function

    ''' <summary>
    ''' Returns True when at least one Stripes row has the name now in udtStripe.StripePlaidName. On
    ''' a database error GeneralError reports it and the result stays False, so callers treat a
    ''' failed lookup the same as no record. A null name is sent as an empty string so the parameter
    ''' always has a value.
    ''' </summary>
    Friend Function CheckforStripeRecord() As Boolean
        Dim conChartsData As New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim dtStripes As New DataTable


        CheckforStripeRecord = False

        Try

            ' Check to see if a stripe record already exists by searching for
            ' a record with the name.
            sSQL = "SELECT * FROM Stripes WHERE StripeName = @StripeName"
            ' The data adapter opens and closes the connection itself during Fill, which is why no
            ' Open call appears here.
            Dim adpStripes As New SqlServerCe.SqlCeDataAdapter(sSQL, conChartsData)
            adpStripes.SelectCommand.Parameters.AddWithValue("@StripeName", If(udtStripe.StripePlaidName, ""))
            adpStripes.Fill(dtStripes)

            ' Any nonzero count, including several rows with the same name, counts as existing.
            If dtStripes.Rows.Count <> 0 Then
                CheckforStripeRecord = True
                Exit Function
            End If

        Catch ex As Exception
            Dim sMethodName As String
            sMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        Finally
            ' Runs on every path, the early Exit Function included, because leaving a Try always
            ' passes through Finally.
            dtStripes.Dispose()
            conChartsData.Dispose()
        End Try


    End Function

    ''' <summary>
    ''' Refills frmStripes.lstStripes with the StripeName of every Stripes row, in the order the
    ''' query returns them. Clearing first means repeated calls, such as the one at the end of
    ''' UpdateStripeRecord, do not duplicate entries. A null StripeName makes CStr raise, which
    ''' stops the loop and goes to GeneralError with the names added so far left in the list.
    ''' </summary>
    Friend Sub LoadStripesListBox()
        Dim conChartsData As New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim dtStripes As New DataTable
        Dim drStripes As DataRow
        Dim i As Integer = 0

        Try

            With frmStripes
                .lstStripes.Items.Clear()

                sSQL = "SELECT * FROM Stripes"
                Dim adpStripes As New SqlServerCe.SqlCeDataAdapter(sSQL, conChartsData)
                adpStripes.Fill(dtStripes)

                ' Load list box with stripe names
                For Each drStripes In dtStripes.Rows
                    ' i advances in step with the For Each, so this fetches the same row the loop
                    ' already holds.
                    drStripes = dtStripes.Rows(i)
                    .lstStripes.Items.Add(CStr(drStripes("StripeName")))
                    i = i + 1
                Next

            End With

        Catch ex As Exception
            Dim sMethodName As String
            sMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Same fill as LoadStripesListBox but for frmSelectStripe.lstStripes; this one also disposes
    ''' the table and connection in Finally.
    ''' </summary>
    Friend Sub LoadSelectStripesListBox()
        Dim conChartsData As New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim dtStripes As New DataTable
        Dim drStripes As DataRow
        Dim i As Integer = 0

        Try

            With frmSelectStripe
                .lstStripes.Items.Clear()

                sSQL = "SELECT * FROM Stripes"
                Dim adpStripes As New SqlServerCe.SqlCeDataAdapter(sSQL, conChartsData)
                adpStripes.Fill(dtStripes)

                ' Load list box with stripe names
                For Each drStripes In dtStripes.Rows
                    drStripes = dtStripes.Rows(i)
                    frmSelectStripe.lstStripes.Items.Add(CStr(drStripes("StripeName")))
                    i = i + 1
                Next

            End With

        Catch ex As Exception
            Dim sMethodName As String
            sMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        Finally
            dtStripes.Dispose()
            conChartsData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the first Stripes row matching udtStripe.StripePlaidName into udtStripe. Each column
    ''' is copied only when it is not null, so a null column, or no matching row at all, leaves the
    ''' earlier value in place; LoadStripePlaid calls ClearStripes first so those leftovers are
    ''' zeros and white. Colors come back through Color.FromArgb from the signed integers
    ''' UpdateStripeRecord writes with ToArgb, so -16777216 becomes opaque black.
    ''' </summary>
    Friend Sub LoadStripesRecord()
        Dim conChartsData As New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim dtStripes As New DataTable

        Try
            ' Check stripes table in database for existing record.  If record 
            ' exists, then load it.
            sSQL = "SELECT * FROM Stripes WHERE StripeName = @StripeName"
            Dim drStripes As DataRow
            Dim adpStripes As New SqlServerCe.SqlCeDataAdapter(sSQL, conChartsData)
            adpStripes.SelectCommand.Parameters.AddWithValue("@StripeName", If(udtStripe.StripePlaidName, ""))

            adpStripes.Fill(dtStripes)
            If dtStripes.Rows.Count <> 0 Then


                ' Only row 0 is used; any further rows with the same name are ignored.
                drStripes = dtStripes.Rows(0)
                ' Repeat sizes are already in the divided form CheckStripesInput stores, so they
                ' are copied without conversion.
                If Not IsDBNull(drStripes("RepeatWidth")) Then
                    udtStripe.StripeRepeatWidth = CDbl(drStripes("RepeatWidth"))
                End If
                If Not IsDBNull(drStripes("RepeatLength")) Then
                    udtStripe.StripeRepeatLength = CDbl(drStripes("RepeatLength"))
                End If
                ' Number of horizontal stripes to draw.
                If Not IsDBNull(drStripes("NumHorzStripes")) Then
                    udtStripe.NumHorzStripes = CInt(drStripes("NumHorzStripes"))
                End If
                ' Number of vertical stripes to draw.
                If Not IsDBNull(drStripes("NumVertStripes")) Then
                    udtStripe.NumVertStripes = CInt(drStripes("NumVertStripes"))
                End If
                ' Stripe width fields
                If Not IsDBNull(drStripes("Width0")) Then
                    udtStripe.StripeWidth(0) = CDbl(drStripes("Width0"))
                End If
                If Not IsDBNull(drStripes("Width1")) Then
                    udtStripe.StripeWidth(1) = CDbl(drStripes("Width1"))
                End If
                If Not IsDBNull(drStripes("Width2")) Then
                    udtStripe.StripeWidth(2) = CDbl(drStripes("Width2"))
                End If
                If Not IsDBNull(drStripes("Width3")) Then
                    udtStripe.StripeWidth(3) = CDbl(drStripes("Width3"))
                End If
                If Not IsDBNull(drStripes("Width4")) Then
                    udtStripe.StripeWidth(4) = CDbl(drStripes("Width4"))
                End If
                If Not IsDBNull(drStripes("Width5")) Then
                    udtStripe.StripeWidth(5) = CDbl(drStripes("Width5"))
                End If
                If Not IsDBNull(drStripes("Width6")) Then
                    udtStripe.StripeWidth(6) = CDbl(drStripes("Width6"))
                End If
                If Not IsDBNull(drStripes("Width7")) Then
                    udtStripe.StripeWidth(7) = CDbl(drStripes("Width7"))
                End If
                If Not IsDBNull(drStripes("Width8")) Then
                    udtStripe.StripeWidth(8) = CDbl(drStripes("Width8"))
                End If
                If Not IsDBNull(drStripes("Width9")) Then
                    udtStripe.StripeWidth(9) = CDbl(drStripes("Width9"))
                End If
                ' Width color fields
                If Not IsDBNull(drStripes("WidthColor0")) Then
                    udtStripe.WidthColor(0) = Color.FromArgb(CInt(drStripes("WidthColor0")))
                End If
                If Not IsDBNull(drStripes("WidthColor1")) Then
                    udtStripe.WidthColor(1) = Color.FromArgb(CInt(drStripes("WidthColor1")))
                End If
                If Not IsDBNull(drStripes("WidthColor2")) Then
                    udtStripe.WidthColor(2) = Color.FromArgb(CInt(drStripes("WidthColor2")))
                End If
                If Not IsDBNull(drStripes("WidthColor3")) Then
                    udtStripe.WidthColor(3) = Color.FromArgb(CInt(drStripes("WidthColor3")))
                End If
                If Not IsDBNull(drStripes("WidthColor4")) Then
                    udtStripe.WidthColor(4) = Color.FromArgb(CInt(drStripes("WidthColor4")))
                End If
                If Not IsDBNull(drStripes("WidthColor5")) Then
                    udtStripe.WidthColor(5) = Color.FromArgb(CInt(drStripes("WidthColor5")))
                End If
                If Not IsDBNull(drStripes("WidthColor6")) Then
                    udtStripe.WidthColor(6) = Color.FromArgb(CInt(drStripes("WidthColor6")))
                End If
                If Not IsDBNull(drStripes("WidthColor7")) Then
                    udtStripe.WidthColor(7) = Color.FromArgb(CInt(drStripes("WidthColor7")))
                End If
                If Not IsDBNull(drStripes("WidthColor8")) Then
                    udtStripe.WidthColor(8) = Color.FromArgb(CInt(drStripes("WidthColor8")))
                End If
                If Not IsDBNull(drStripes("WidthColor9")) Then
                    udtStripe.WidthColor(9) = Color.FromArgb(CInt(drStripes("WidthColor9")))
                End If
                ' Stripe length fields
                If Not IsDBNull(drStripes("Length0")) Then
                    udtStripe.StripeLength(0) = CDbl(drStripes("Length0"))
                End If
                If Not IsDBNull(drStripes("Length1")) Then
                    udtStripe.StripeLength(1) = CDbl(drStripes("Length1"))
                End If
                If Not IsDBNull(drStripes("Length2")) Then
                    udtStripe.StripeLength(2) = CDbl(drStripes("Length2"))
                End If
                If Not IsDBNull(drStripes("Length3")) Then
                    udtStripe.StripeLength(3) = CDbl(drStripes("Length3"))
                End If
                If Not IsDBNull(drStripes("Length4")) Then
                    udtStripe.StripeLength(4) = CDbl(drStripes("Length4"))
                End If
                If Not IsDBNull(drStripes("Length5")) Then
                    udtStripe.StripeLength(5) = CDbl(drStripes("Length5"))
                End If
                If Not IsDBNull(drStripes("Length6")) Then
                    udtStripe.StripeLength(6) = CDbl(drStripes("Length6"))
                End If
                If Not IsDBNull(drStripes("Length7")) Then
                    udtStripe.StripeLength(7) = CDbl(drStripes("Length7"))
                End If
                If Not IsDBNull(drStripes("Length8")) Then
                    udtStripe.StripeLength(8) = CDbl(drStripes("Length8"))
                End If
                If Not IsDBNull(drStripes("Length9")) Then
                    udtStripe.StripeLength(9) = CDbl(drStripes("Length9"))
                End If
                ' Length color fields
                If Not IsDBNull(drStripes("LengthColor0")) Then
                    udtStripe.LengthColor(0) = Color.FromArgb(CInt(drStripes("LengthColor0")))
                End If
                If Not IsDBNull(drStripes("LengthColor1")) Then
                    udtStripe.LengthColor(1) = Color.FromArgb(CInt(drStripes("LengthColor1")))
                End If
                If Not IsDBNull(drStripes("LengthColor2")) Then
                    udtStripe.LengthColor(2) = Color.FromArgb(CInt(drStripes("LengthColor2")))
                End If
                If Not IsDBNull(drStripes("LengthColor3")) Then
                    udtStripe.LengthColor(3) = Color.FromArgb(CInt(drStripes("LengthColor3")))
                End If
                If Not IsDBNull(drStripes("LengthColor4")) Then
                    udtStripe.LengthColor(4) = Color.FromArgb(CInt(drStripes("LengthColor4")))
                End If
                If Not IsDBNull(drStripes("LengthColor5")) Then
                    udtStripe.LengthColor(5) = Color.FromArgb(CInt(drStripes("LengthColor5")))
                End If
                If Not IsDBNull(drStripes("LengthColor6")) Then
                    udtStripe.LengthColor(6) = Color.FromArgb(CInt(drStripes("LengthColor6")))
                End If
                If Not IsDBNull(drStripes("LengthColor7")) Then
                    udtStripe.LengthColor(7) = Color.FromArgb(CInt(drStripes("LengthColor7")))
                End If
                If Not IsDBNull(drStripes("LengthColor8")) Then
                    udtStripe.LengthColor(8) = Color.FromArgb(CInt(drStripes("LengthColor8")))
                End If
                If Not IsDBNull(drStripes("LengthColor9")) Then
                    udtStripe.LengthColor(9) = Color.FromArgb(CInt(drStripes("LengthColor9")))
                End If
            End If
        Catch ex As Exception
            Dim sMethodName As String
            sMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        Finally
            dtStripes.Dispose()
            conChartsData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a row holding only the name, then calls UpdateStripeRecord to fill every other
    ''' column; the insert must come first so the update's WHERE clause has a row to match.
    ''' UpdateStripeRecord is called after the Try block, so it runs even when the insert raised and
    ''' was reported.
    ''' </summary>
    Friend Sub AddStripeRecord()
        Dim conChartsData As New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim cmdChartsData As New SqlServerCe.SqlCeCommand()

        Try
            cmdChartsData.Connection = conChartsData
            ' Unlike the adapter calls above, ExecuteNonQuery needs the connection opened
            ' explicitly.
            conChartsData.Open()

            Dim sSQL As String = "INSERT INTO Stripes(StripeName) VALUES " & _
                                 "(@StripeName)"
            cmdChartsData.CommandText = sSQL
            cmdChartsData.Parameters.AddWithValue("@StripeName", If(udtStripe.StripePlaidName, ""))
            cmdChartsData.ExecuteNonQuery()

        Catch ex As Exception
            Dim sMethodName As String
            sMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        Finally
            ' Close runs on success and failure alike, so UpdateStripeRecord opens its own fresh
            ' connection.
            conChartsData.Close()
        End Try
        UpdateStripeRecord()
    End Sub

    ''' <summary>
    ''' Writes every pattern column of the row named by udtStripe.StripePlaidName from udtStripe,
    ''' then refreshes frmStripes.lstStripes. The numeric and color values are built into the SQL
    ''' text, and only the name travels as a parameter. If no row has that name, ExecuteNonQuery
    ''' changes nothing and no message appears.
    ''' </summary>
    Friend Sub UpdateStripeRecord()
        Dim conChartsData As New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim cmdChartsData As New SqlServerCe.SqlCeCommand()

        Try
            cmdChartsData.Connection = conChartsData
            conChartsData.Open()
            ' Doubles are formatted with InvariantCulture so the decimal mark is always a period;
            ' under a culture using a comma, 2.5 would print as 2,5 and split the comma-separated
            ' SET list. Integers need no culture. Colors go in as ToArgb signed integers, e.g.
            ' Color.White gives -1 and Color.Black gives -16777216.
            Dim sSQL As String = "UPDATE Stripes SET " _
                                & "RepeatWidth = " & udtStripe.StripeRepeatWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "RepeatLength = " & udtStripe.StripeRepeatLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "NumHorzStripes = " & udtStripe.NumHorzStripes & ", " _
                                & "NumVertStripes = " & udtStripe.NumVertStripes & ", " _
                                & "Width0 = " & udtStripe.StripeWidth(0).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Width1 = " & udtStripe.StripeWidth(1).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Width2 = " & udtStripe.StripeWidth(2).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Width3 = " & udtStripe.StripeWidth(3).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Width4 = " & udtStripe.StripeWidth(4).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Width5 = " & udtStripe.StripeWidth(5).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Width6 = " & udtStripe.StripeWidth(6).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Width7 = " & udtStripe.StripeWidth(7).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Width8 = " & udtStripe.StripeWidth(8).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Width9 = " & udtStripe.StripeWidth(9).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "WidthColor0 = " & udtStripe.WidthColor(0).ToArgb & ", " _
                                & "WidthColor1 = " & udtStripe.WidthColor(1).ToArgb & ", " _
                                & "WidthColor2 = " & udtStripe.WidthColor(2).ToArgb & ", " _
                                & "WidthColor3 = " & udtStripe.WidthColor(3).ToArgb & ", " _
                                & "WidthColor4 = " & udtStripe.WidthColor(4).ToArgb & ", " _
                                & "WidthColor5 = " & udtStripe.WidthColor(5).ToArgb & ", " _
                                & "WidthColor6 = " & udtStripe.WidthColor(6).ToArgb & ", " _
                                & "WidthColor7 = " & udtStripe.WidthColor(7).ToArgb & ", " _
                                & "WidthColor8 = " & udtStripe.WidthColor(8).ToArgb & ", " _
                                & "WidthColor9 = " & udtStripe.WidthColor(9).ToArgb & ", " _
                                & "Length0 = " & udtStripe.StripeLength(0).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Length1 = " & udtStripe.StripeLength(1).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Length2 = " & udtStripe.StripeLength(2).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Length3 = " & udtStripe.StripeLength(3).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Length4 = " & udtStripe.StripeLength(4).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Length5 = " & udtStripe.StripeLength(5).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Length6 = " & udtStripe.StripeLength(6).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Length7 = " & udtStripe.StripeLength(7).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Length8 = " & udtStripe.StripeLength(8).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "Length9 = " & udtStripe.StripeLength(9).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                & "LengthColor0 = " & udtStripe.LengthColor(0).ToArgb & ", " _
                                & "LengthColor1 = " & udtStripe.LengthColor(1).ToArgb & ", " _
                                & "LengthColor2 = " & udtStripe.LengthColor(2).ToArgb & ", " _
                                & "LengthColor3 = " & udtStripe.LengthColor(3).ToArgb & ", " _
                                & "LengthColor4 = " & udtStripe.LengthColor(4).ToArgb & ", " _
                                & "LengthColor5 = " & udtStripe.LengthColor(5).ToArgb & ", " _
                                & "LengthColor6 = " & udtStripe.LengthColor(6).ToArgb & ", " _
                                & "LengthColor7 = " & udtStripe.LengthColor(7).ToArgb & ", " _
                                & "LengthColor8 = " & udtStripe.LengthColor(8).ToArgb & ", " _
                                & "LengthColor9 = " & udtStripe.LengthColor(9).ToArgb _
                                & " WHERE StripeName = @StripeName"

            cmdChartsData.CommandText = sSQL
            cmdChartsData.Parameters.AddWithValue("@StripeName", If(udtStripe.StripePlaidName, ""))
            cmdChartsData.ExecuteNonQuery()

        Catch ex As Exception
            Dim sMethodName As String
            sMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        Finally
            conChartsData.Close()
        End Try
        ' Runs after the Try block, so the list is refreshed whether or not the update succeeded;
        ' AddStripeRecord relies on this to show a newly added name.
        LoadStripesListBox()
    End Sub


    ''' <summary>
    ''' Deletes every Stripes row whose name equals udtStripe.StripePlaidName; with no match nothing
    ''' happens. Only the row is removed: udtStripe, the form and the list box are left as they
    ''' were.
    ''' </summary>
    Friend Sub DeleteStripeRecord()
        Dim conChartsData As New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim cmdChartsData As New SqlServerCe.SqlCeCommand()

        Try

            cmdChartsData.Connection = conChartsData
            conChartsData.Open()
            Dim sSQL As String = "DELETE FROM Stripes WHERE StripeName = @StripeName"


            cmdChartsData.CommandText = sSQL
            cmdChartsData.Parameters.AddWithValue("@StripeName", If(udtStripe.StripePlaidName, ""))
            cmdChartsData.ExecuteNonQuery()

        Catch ex As Exception
            Dim sMethodName As String
            sMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws one repeat on gActiveCAD. Vertical lines sit at x = width / dUnits and run from y = 0
    ''' down to minus the repeat length. Horizontal lines sit at y = -(length / dUnits) and run
    ''' across the repeat width. The repeat sizes are stored already divided by dUnits, so they are
    ''' used as they are. Y is negative so the pattern hangs below the origin. Zero entries
    ''' are skipped, so cleared rows draw nothing.
    ''' </summary>
    Friend Sub ShowStripePlaid()
        Dim i As Integer = 0
        Dim pVertUL As Point2d
        Dim pVertLR As Point2d
        Dim pHorzUL As Point2d
        Dim pHorzLR As Point2d

        ' Clear the CAD1 control
        gActiveCAD.ClearDrawing()
        ' Clearing first means each preview replaces the previous one instead of drawing over it.
        gActiveCAD.RedrawTool()

        ' Set line width
        gActiveCAD.SetLineWidth(-1, 2)

        ' Check that the  vertical stipes width will fit in the repeat length
        For i = 0 To udtStripe.NumVertStripes
            If udtStripe.StripeWidth(i) <> 0 Then
                If udtStripe.StripeWidth(i) / udtGlobal.dUnits <= udtStripe.StripeRepeatWidth Then

                    ' Draw verticle stripes
                    pVertUL.X = udtStripe.StripeWidth(i) / udtGlobal.dUnits
                    pVertUL.Y = 0

                    pVertLR.X = udtStripe.StripeWidth(i) / udtGlobal.dUnits
                    pVertLR.Y = -udtStripe.StripeRepeatLength

                    ' Set line color
                    gActiveCAD.SetColor(-1, udtStripe.WidthColor(i))

                    ' Draw stripe
                    AddLineBP(pVertUL, pVertLR)
                Else
                    ' Exit Sub returns at the first oversized stripe; lines drawn before it stay
                    ' on the control and the zoom below is skipped.
                    sMsg = "Stripe width is greater than repeat width.  Cannot create stripe."
                    CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
            End If

        Next

        ' Check that the horizontal stripe length will fit in the repeat length
        For i = 0 To udtStripe.NumHorzStripes
            If udtStripe.StripeLength(i) <> 0 Then
                If udtStripe.StripeLength(i) / udtGlobal.dUnits <= udtStripe.StripeRepeatLength Then

                    ' Draw horizontal stripes
                    pHorzUL.X = 0
                    pHorzUL.Y = -(udtStripe.StripeLength(i) / udtGlobal.dUnits)

                    pHorzLR.X = udtStripe.StripeRepeatWidth
                    pHorzLR.Y = -(udtStripe.StripeLength(i) / udtGlobal.dUnits)

                    ' Set line color
                    gActiveCAD.SetColor(-1, udtStripe.LengthColor(i))

                    ' Draw stripe
                    AddLineBP(pHorzUL, pHorzLR)
                Else
                    sMsg = "Stripe length is greater than repeat length.  Cannot create stripe."
                    CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
            End If
        Next

        ' Zoom the  drawing 
        gActiveCAD.ZoomAllTool()

        ' Reset line width
        gActiveCAD.SetLineWidth(-1, 0)

    End Sub

    Friend Sub ShowStripePlaidOnLayout()
        '-----------------------------------------------------------------------------
        ' PURPOSE: This subroutine draws a stripe/plaid on layout.
        '
        ' INPUT: Uses udtStripe, udtLayout, and udtGlobal structures.
        '
        ' OUTPUT: Draws lines of stripe/plaid on layout.
        '-----------------------------------------------------------------------------
        Dim dXOffset As Double = 0
        Dim dYOffset As Double = 0
        Dim iVertRep As Integer
        Dim iHorzRep As Integer
        Dim i As Integer
        Dim j As Integer
        Dim pVertUL As Point2d
        Dim pVertLR As Point2d
        Dim pHorzUL As Point2d
        Dim pHorzLR As Point2d
        Dim bFilterSet As Boolean
        Dim dRotateAngle As Double
        Dim dLayoutWidth As Double = udtLayout.FWidth

        Try
            ' Set layer
            gActiveCAD.SetLayer(-1, lyStripes)

            ' Set  line width
            gActiveCAD.SetLineWidth(-1, 1)

            ' Reloads udtStripe from the database by the current name, so the layout shows the
            ' saved record rather than unsaved form edits; null columns keep their earlier values.
            LoadStripesRecord()

            ' The vertical lines span this full length, and it sets how many horizontal repeats
            ' are drawn.
            udtStripe.StripeFLength = udtLayout.FLength
            ' Top spread uses half the layout width
            If udtLayout.SpreadType = spreadFolded Then
                dLayoutWidth = udtLayout.FWidth / 2
            End If

            ' Determine the at number of time the stripe repeats in length direction 
            ' and width direction on layout.
            iHorzRep = CInt(udtStripe.StripeFLength / udtStripe.StripeRepeatLength)
            iVertRep = CInt(dLayoutWidth / udtStripe.StripeRepeatWidth)

            ' Each pass draws one repeat's vertical lines, then shifts dXOffset one repeat width
            ' right. Example: stored repeat width 6, dUnits 2, stripe width 5 gives lines at x =
            ' 2.5, 8.5 and 14.5 for three repeats.
            For i = 0 To iVertRep - 1
                For j = 0 To udtStripe.NumVertStripes
                    If udtStripe.StripeWidth(j) <> 0 Then
                        ' Draw verticle stripes
                        pVertUL.X = udtStripe.StripeWidth(j) / udtGlobal.dUnits + dXOffset
                        pVertUL.Y = 0
                        pVertLR.X = udtStripe.StripeWidth(j) / udtGlobal.dUnits + dXOffset
                        pVertLR.Y = -udtStripe.StripeFLength

                        ' Set Layer
                        gActiveCAD.SetLayer(-1, lyStripes)

                        ' Set line color
                        gActiveCAD.SetColor(-1, udtStripe.WidthColor(j))

                        ' Draw stripe
                        AddLineBP(pVertUL, pVertLR)
                    End If
                Next

                ' Get the x offset
                dXOffset = dXOffset + udtStripe.StripeRepeatWidth
            Next

            ' Horizontal lines span the whole dLayoutWidth rather than one repeat; each pass moves
            ' dYOffset one repeat length further down, e.g. repeat 8, length 6, dUnits 2 gives y =
            ' -3, -11 and -19.
            For i = 0 To iHorzRep - 1
                For j = 0 To udtStripe.NumHorzStripes
                    If udtStripe.StripeLength(j) <> 0 Then
                        ' Draw horizontal stripes
                        pHorzUL.X = 0
                        pHorzUL.Y = -(udtStripe.StripeLength(j) / udtGlobal.dUnits + dYOffset)
                        pHorzLR.X = dLayoutWidth
                        pHorzLR.Y = -(udtStripe.StripeLength(j) / udtGlobal.dUnits + dYOffset)

                        ' Set Layer
                        gActiveCAD.SetLayer(-1, lyStripes)

                        ' Set line color
                        gActiveCAD.SetColor(-1, udtStripe.LengthColor(j))

                        ' Draw stripe
                        AddLineBP(pHorzUL, pHorzLR)
                    End If
                Next

                ' Get the y offset
                dYOffset = dYOffset + udtStripe.StripeRepeatLength

            Next


            ' Rotate the plaid so that it follows the flag right next to the plaid
            ' Get selection filter.
            dRotateAngle = DEG2RAD(90)
            ' The selection is filtered on lyStripes before SelectAll, the same pattern
            ' EraseStripePlaid uses, so the rotation applies to what that filter lets through
            ' rather than to the whole layout.
            bFilterSet = gActiveCAD.SetSelectionFilter(-1, lyStripes, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.DeSelectAll()
            bFilterSet = gActiveCAD.SelectAll()

            ' pVertUL is reused as the pivot (0, 0) for the rotation and as the start point of the
            ' move below.
            pVertUL.X = 0
            pVertUL.Y = 0

            Call RotateSelectedBP(pVertUL, dRotateAngle)

            ' Move the stripe plaid next to the flag
            ' Get selection filter.
            bFilterSet = gActiveCAD.SetSelectionFilter(-1, lyStripes, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bFilterSet = gActiveCAD.SelectAll()

            ' The move passes (0, 0) and (0, -dLayoutWidth), so the displacement is dLayoutWidth
            ' along negative Y, e.g. 30 for a folded width of 60.
            pVertLR.X = 0
            pVertLR.Y = -dLayoutWidth
            Call MoveSelectedBP(pVertUL, pVertLR)

            ' Deselecting and switching the filter off here keeps later selections unrestricted;
            ' the layer is then reset to 0 and lyStripes locked, which is why EraseStripePlaid
            ' unlocks it first.
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilterActive(False)

            ' Reset layer
            gActiveCAD.SetLayer(-1, 0)

            ' Lock layer
            gActiveCAD.SetLayerLock(lyStripes, True)

        Catch ex As Exception
            Dim sMethodName As String
            sMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' Errors here go to GeneralErrorNoDialog, not the GeneralError used by the other
            ' methods of this module.
            GeneralErrorNoDialog(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes everything on lyStripes, the layer ShowStripePlaidOnLayout draws on and locks. The
    ''' layer is unlocked first, and the selection work runs only when GetLayerHasData reports data
    ''' on it. Erase and purge run only after SelectAll and EraseSelected report success. The
    ''' closing deselect and filter reset run on every path.
    ''' </summary>
    Friend Sub EraseStripePlaid()
        Dim bSuccess As Boolean

        ' Update layer
        gActiveCAD.SetLayerLock(lyStripes, False)

        gActiveCAD.DeSelectAll()

        ' Check to makes sure that the layer exists before running the commands to erase the layer.
        bSuccess = gActiveCAD.GetLayerHasData(lyStripes)

        If bSuccess Then

            ' Get selection filter.
            bSuccess = gActiveCAD.SetSelectionFilter(-1, lyStripes, -1, -1, -1)
            If bSuccess Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If

            ' Select everything on the layout.
            bSuccess = gActiveCAD.SelectAll()

            If bSuccess Then
                bSuccess = gActiveCAD.EraseSelected()

                If bSuccess Then
                    ' Purge so that items are removed from the count
                    gActiveCAD.PurgeErased()
                End If
            End If

        End If

        gActiveCAD.DeSelectAll()
        ' Resetting the filter values and deactivating it here keeps later selections from being
        ' limited to lyStripes.
        gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(False)

    End Sub

    ''' <summary>
    ''' A Yes answer continues. Any other answer returns without saving. The pattern is
    ''' previewed before it is written.
    ''' </summary>
    Friend Sub SaveStripe()
        With frmStripes
            sMsg = "Save stripe/plaid record?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)


            Select Case iResponse
                Case MsgYes
                    ' Update drawing record with flag specifications
                    PreviewStripe()

                    ' The lookup uses the name already in udtStripe; the trimmed text box name is
                    ' copied in only on the add path below, after this check.
                    If Not CheckforStripeRecord() Then
                        udtStripe.StripePlaidName = Trim(.txtStripeName.Text)
                        ' AddStripeRecord also writes the full record through UpdateStripeRecord,
                        ' so this one call covers both the insert and the data.
                        Call AddStripeRecord()
                    Else
                        sMsg = "Stripe/Plaid record already exists.  Save changes to record?"
                        iResponse = CustomBox(sMsg, MsgBoxYesNo)

                        Select Case iResponse
                            Case MsgYes
                                ' Overwrites every stored column with the current udtStripe
                                ' values.
                                Call UpdateStripeRecord()
                            Case Else
                                Exit Sub
                        End Select
                    End If
                    ' A declined overwrite has returned above, so this message follows a save.
                    sMsg = "Stripe/plaid record has been saved."
                    CustomBox(sMsg, MsgBoxOk)
                Case Else
                    Exit Sub
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Draws udtStripe as it currently is, so the values must already be there from
    ''' CheckStripesInput or LoadStripesRecord; nothing is read from the form.
    ''' </summary>
    Friend Sub PreviewStripe()
        ShowStripePlaid()
    End Sub

    ''' <summary>
    ''' Loads the pattern picked in frmStripes.lstStripes into both udtStripe and the form, then
    ''' previews it. ClearStripes must run first: LoadStripesRecord skips null columns, so without
    ''' the reset a slot from the previous pattern could survive into this one.
    ''' </summary>
    Friend Sub LoadStripePlaid()

        ClearStripes()

        frmStripes.CAD1.ClearDrawing()
        frmStripes.CAD1.RedrawTool()

        ' Read in data for selected stripe/plaid pattern
        udtStripe.StripePlaidName = Trim(frmStripes.lstStripes.Text)

        ' Set name
        frmStripes.txtStripeName.Text = udtStripe.StripePlaidName

        ' Needs StripePlaidName, set just above, since the query matches on it.
        LoadStripesRecord()

        ' Set data
        frmStripes.txtRepeatWidth.Text = (udtStripe.StripeRepeatWidth * udtGlobal.dUnits).ToString
        ' The repeat values are stored divided by dUnits, so they are shown multiplied by it again,
        ' in the current units. For example, with dUnits 2.54, a repeat typed as 10 shows here as 10.
        frmStripes.txtRepeatLength.Text = (udtStripe.StripeRepeatLength * udtGlobal.dUnits).ToString
        ' Counts are shown as stored, with no unit conversion.
        frmStripes.txtNumVStripes.Text = udtStripe.NumVertStripes.ToString
        frmStripes.txtNumHStripes.Text = udtStripe.NumHorzStripes.ToString


        ' Enable vertical stripes and set color
        For i As Integer = 0 To udtStripe.NumVertStripes
            If udtStripe.StripeWidth(i) <> 0 Then
                txtStripeWidth(i).Text = udtStripe.StripeWidth(i).ToString
                cboWidthColor(i).Color = udtStripe.WidthColor(i)
                txtStripeWidth(i).Enabled = True
            End If
        Next

        ' Enable horizontal stripes and set color
        For j As Integer = 0 To udtStripe.NumHorzStripes
            If udtStripe.StripeLength(j) <> 0 Then
                txtStripeLength(j).Text = udtStripe.StripeLength(j).ToString
                cboLengthColor(j).Color = udtStripe.LengthColor(j)
                txtStripeLength(j).Enabled = True
            End If
        Next


        ' Load stripes
        Call ShowStripePlaid()

    End Sub

    ''' <summary>
    ''' Resets all ten slots, the repeat and count fields, the name and the CAD1 drawing, in both
    ''' the form and udtStripe, so the two agree at zero. Unused slots become white, the marker
    ''' CheckStripesInput rejects, so a cleared slot needs a color before it can be saved. Every
    ''' slot control is disabled until EnableStripeTextBoxes or LoadStripePlaid turns some back on.
    ''' </summary>
    Friend Sub ClearStripes()
        Dim i As Integer = 0

        With frmStripes

            For i = 0 To 9
                txtStripeWidth(i).Text = "0"
                txtStripeLength(i).Text = "0"
                cboLengthColor(i).Color = Color.White
                cboWidthColor(i).Color = Color.White
                txtStripeLength(i).Enabled = False
                txtStripeWidth(i).Enabled = False
                cboLengthColor(i).Enabled = False
                cboWidthColor(i).Enabled = False
                udtStripe.LengthColor(i) = Color.White
                udtStripe.WidthColor(i) = Color.White
                udtStripe.StripeLength(i) = 0
                udtStripe.StripeWidth(i) = 0
            Next

            frmStripes.txtRepeatWidth.Text = "0"
            frmStripes.txtRepeatLength.Text = "0"
            frmStripes.txtNumVStripes.Text = "0"
            frmStripes.txtNumHStripes.Text = "0"
            frmStripes.txtStripeName.Text = ""

            ' Clear stripe drawing on cadbase control.
            frmStripes.CAD1.ClearDrawing()
            frmStripes.CAD1.RedrawTool()

            udtStripe.NumHorzStripes = 0
            udtStripe.NumVertStripes = 0
            udtStripe.StripeRepeatWidth = 0
            udtStripe.StripeRepeatLength = 0
            ' StripeFLength and StripeFWidth are zeroed too; ShowStripePlaidOnLayout sets
            ' StripeFLength again from the layout.
            udtStripe.StripeFLength = 0
            udtStripe.StripeFWidth = 0
            udtStripe.StripePlaidName = ""
        End With
    End Sub

    ''' <summary>
    ''' Enables the first NumHorzStripes length slots and the first NumVertStripes width slots and
    ''' disables the rest up to slot 9. The counts are read from udtStripe, so they must be set
    ''' first. Example: a horizontal count of 3 enables slots 0 to 2 with black and disables 3 to 9
    ''' with white. Each call resets enabled slots to black, replacing colors already picked, and a
    ''' count of 0 skips its group, leaving those slots as they were.
    ''' </summary>
    Friend Sub EnableStripeTextBoxes()
        Dim i As Integer = 0
        ' Enable horizontal stripes and set color
        If udtStripe.NumHorzStripes > 0 Then
            For i = 0 To udtStripe.NumHorzStripes - 1
                txtStripeLength(i).Enabled = True
                cboLengthColor(i).Enabled = True
                cboLengthColor(i).Color = Color.Black
            Next
            ' Starting at the count itself covers exactly the slots above the enabled ones; with a
            ' count above 9 this loop runs no times.
            For i = udtStripe.NumHorzStripes To 9
                txtStripeLength(i).Enabled = False
                cboLengthColor(i).Enabled = False
                cboLengthColor(i).Color = Color.White
            Next
        End If

        If udtStripe.NumVertStripes > 0 Then
            For i = 0 To udtStripe.NumVertStripes - 1
                txtStripeWidth(i).Enabled = True
                cboWidthColor(i).Enabled = True
                cboWidthColor(i).Color = Color.Black
            Next
            For i = udtStripe.NumVertStripes To 9
                txtStripeWidth(i).Enabled = False
                cboWidthColor(i).Enabled = False
                cboWidthColor(i).Color = Color.White
            Next
        End If
    End Sub

End Module
