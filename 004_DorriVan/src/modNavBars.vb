Imports System.Data.SqlServerCe
Imports DevExpress.XtraNavBar

Module modNavBars
	
	''' <summary>
	''' Lists catalog styles by garment type, showing only active ones unless ShowAllStyles is set.
	''' </summary>
	Friend Sub LoadCatalogStylesNavBar()
		
		Dim cncnStyles As New SqlCeConnection(gsChartsData)
		Dim sSelect As String
		Dim dtable As New DataTable
		Dim drow As DataRow
		Dim i As Integer
		Dim bActive As Boolean
		Dim iGarmentType As Integer
		Dim group1 As NavBarGroup, group2 As NavBarGroup, group3 As NavBarGroup, group4 As NavBarGroup, group5 As NavBarGroup, group6 As NavBarGroup
		Dim dbDataAdapt As SqlCeDataAdapter = Nothing
		
		Try
			navbarGarments.Items.Clear()
			navbarGarments.Groups.Clear()
			
			'add the group
			group1 = navbarGarments.Groups.Add
			group2 = navbarGarments.Groups.Add
			group3 = navbarGarments.Groups.Add
			group4 = navbarGarments.Groups.Add
			group5 = navbarGarments.Groups.Add
			group6 = navbarGarments.Groups.Add
			
			'give the group a caption
			group1.Caption = "Fit Garments"
			group2.Caption = "Shirts"
			group3.Caption = "Jackets"
			group4.Caption = "Jumpsuits"
			group5.Caption = "Pants"
			group6.Caption = "Accessories"
			
			' Each Tag equals the GarmentType code that fills the group. A type with no Case, such
			' as 3, gets no group, and its style is not shown.
			group1.Tag = 1
			group2.Tag = 2
			group3.Tag = 4
			group4.Tag = 5
			group5.Tag = 6
			group6.Tag = 9

			' Every group in the bar is hidden, and a group is shown again only when a style is
			' added to it, so empty groups stay hidden.
			For iGroup As Integer = 0 To navbarGarments.Groups.Count - 1
				navbarGarments.Groups(iGroup).Visible = False
			Next
			
			sSelect = "SELECT * FROM StyleOptions ORDER BY StyleName"
			dbDataAdapt = New SqlCeDataAdapter(sSelect, cncnStyles)
			dbDataAdapt.Fill(dtable)
			
			For Each drow In dtable.Rows
				' The row is taken by index, so i must advance once for every row, including
				' inactive rows that are skipped, or the wrong row is read.
				drow = dtable.Rows(i)

				' A null Active value fails the Boolean conversion and ends in the error handler.
				bActive = drow.Item("Active")
				If udtGlobal.ShowAllStyles Or bActive Then      ' if we are showing all styles or the style is active
				
					'for each style (row) add an item to the navigation bar
					navbarGarments.BeginUpdate()

					Dim item1 As New NavBarItem(CType(drow.Item("StyleName"), String))
					iGarmentType = drow.Item("GarmentType")
					
					'give the item an image (mark active/inactive)
					If Not bActive Then
						' Image 0 marks an inactive style and image 1 an active one.
						item1.SmallImageIndex = 0
					Else
						item1.SmallImageIndex = 1
					End If

					item1.Tag = iGarmentType

					Select Case CInt(drow.Item("GarmentType"))
						Case 1
							group1.ItemLinks.Add(item1)
							group1.LargeImageIndex = 0
							group1.Visible = True
						Case 2
							group2.ItemLinks.Add(item1)
							group2.LargeImageIndex = 1
							group2.Visible = True
						Case 4
							group3.ItemLinks.Add(item1)
							group3.LargeImageIndex = 2
							group3.Visible = True
						Case 5
							group4.ItemLinks.Add(item1)
							group4.LargeImageIndex = 3
							group4.Visible = True
						Case 6
							group5.ItemLinks.Add(item1)
							group5.LargeImageIndex = 4
							group5.Visible = True
						Case 9
							group6.ItemLinks.Add(item1)
							group6.LargeImageIndex = 5
							group6.Visible = True
					End Select
					
					navbarGarments.EndUpdate()
				End If
				i = i + 1
			Next
			
			'reset the style name in the component options frame
			giGarmentType = 0
			udtStyle.GarmentType = 0
			
			'reset the style name and size chart name in the main window
			ResetStyleName(True)
			
		Catch ex As Exception
			'give an error message and log the error
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		Finally
			dtable.Dispose()
			If dbDataAdapt IsNot Nothing Then dbDataAdapt.Dispose()
			cncnStyles.Dispose()
		End Try
		
	End Sub
	
	''' <summary>
	''' Lists every style in gsStylesData in four groups, with no active filter.
	''' </summary>
	Friend Sub LoadWildStylesNavBar()
		
		Dim cncnStyles As New SqlCeConnection(gsStylesData)
		Dim sSelect As String
		Dim dtable As New DataTable
		Dim drow As DataRow
		Dim i As Integer
		Dim group1 As NavBarGroup, group2 As NavBarGroup, group3 As NavBarGroup, group4 As NavBarGroup
		Dim dbDataAdapt As SqlCeDataAdapter = Nothing
		
		Try
			navbarGarments.Items.Clear()
			navbarGarments.Groups.Clear()

			'add the group
			group1 = navbarGarments.Groups.Add
			group2 = navbarGarments.Groups.Add
			group3 = navbarGarments.Groups.Add
			group4 = navbarGarments.Groups.Add
			
			'give the group a caption
			group1.Caption = "Shirts"
			group2.Caption = "Jackets"
			group3.Caption = "Jumpsuits"
			group4.Caption = "Pants"
			
			group1.Tag = 2
			group2.Tag = 4
			group3.Tag = 5
			group4.Tag = 6
			
			For iGroup As Integer = 0 To navbarGarments.Groups.Count - 1
				navbarGarments.Groups(iGroup).Visible = False
			Next
			
			sSelect = "SELECT * FROM StyleOptions ORDER BY StyleName"
			dbDataAdapt = New SqlCeDataAdapter(sSelect, cncnStyles)
			dbDataAdapt.Fill(dtable)
			
			For Each drow In dtable.Rows
				drow = dtable.Rows(i)
				
				'for each style (row) add an item to the navigation bar
				navbarGarments.BeginUpdate()

				Dim item1 As New NavBarItem(CType(drow.Item("StyleName"), String))
				'give the item an image by garment type
				item1.SmallImageIndex = CInt(drow.Item("GarmentType")) - 1

				' This Tag holds the style name, while the catalog list stores the garment type.
				item1.Tag = CType(drow.Item("StyleName"), String)

				Select Case CInt(drow.Item("GarmentType"))
					Case 2
						group1.ItemLinks.Add(item1)
						group1.LargeImageIndex = 1
						group1.Visible = True
					Case 4
						group2.ItemLinks.Add(item1)
						group2.LargeImageIndex = 2
						group2.Visible = True
					Case 5
						group3.ItemLinks.Add(item1)
						group3.LargeImageIndex = 3
						group3.Visible = True
					Case 6
						group4.ItemLinks.Add(item1)
						group4.LargeImageIndex = 4
						group4.Visible = True
				End Select

				navbarGarments.EndUpdate()

				i = i + 1
			Next
			
			'reset the style name in the component options frame
			giGarmentType = 0
			udtStyle.GarmentType = 0
			
			'reset the style name and size chart name in the main window
			ResetStyleName(True)
			
		Catch ex As Exception
			'give an error message and log the error
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		Finally
			dtable.Dispose()
			If dbDataAdapt IsNot Nothing Then dbDataAdapt.Dispose()
			cncnStyles.Dispose()
		End Try
		
	End Sub
	
End Module
