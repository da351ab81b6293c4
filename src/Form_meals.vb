' Builds a two-row column header for a spreadsheet grid of before-meal and two-hours-after-meal
' readings, then fills the rows and reformats the values. The header shape comes from userDataSet:
' entry 9 gives the number of meal periods (3 to 5), entry 10 gives "/"-separated dates and entry
' 11 gives "_"-separated times. Rows come from Set_Table_Value, which runs after pbs_Total_T is
' set. The cells are then rescaled by unit and locked, and the process working set is trimmed.
Imports VB = Microsoft.VisualBasic
Partial Public Class Form_meals
	Inherits System.Windows.Forms.Form

	Friend WithEvents Panel7 As System.Windows.Forms.Panel
	Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread

#Region "show_Table1"
	Dim pvi_change_Spread As Integer
	Dim pvdate_T_str() As String
	Dim pvdate_T_str_Time() As String
	''' <summary>
	''' Period labels for the first three meal header cells, filled by init_Time_Period_Location.
	''' </summary>
	Dim TBox_Period1_Text, TBox_Period2_Text, TBox_Period3_Text As String
	
	Function show_Table1() As Boolean
		Dim p, i, i_Pos As Integer
		Dim str_Date_all As String
		Dim str_Time_all As String
		
		Panel7.Visible = My.Settings.Set_View_Stat
		
		Try
			' Reset on each rebuild.
			pvi_change_Spread = 0
			With FpSpread1.ActiveSheet
				
				'***********************************************************************************************************
				.ColumnCount = 3 + CInt(userDataSet(9)) * 2 '計算欄位數目
				' ColumnCount has the weekday and date columns, two columns per meal and a final
				' night column, so 3 meals give 3 + 3*2 = 9 columns, with index 8 being night.
				.ColumnHeader.RowCount = 2
				
				.AddColumnHeaderSpanCell(0, 0, 2, 1)
				.AddColumnHeaderSpanCell(0, 1, 2, 1)
				
				
				'********************************************************************************
				'設定表頭---日期
				str_Date_all = userDataSet(10)
				
				.RowHeaderColumnCount = 0
				Try
					' Up to six fields are split off. When no separator is left, Substring(0, -1)
					' throws, the Catch leaves i at the failed index, and the next line stores the
					' remainder there. For "A/B/C", indexes 0 to 2 hold "A", "B" and "C". The
					' array needs at least seven slots, since i can reach 6.
					For i = 0 To 5
						i_Pos = str_Date_all.IndexOf("/")
						pvdate_T_str(i) = str_Date_all.Substring(0, i_Pos)
						str_Date_all = str_Date_all.Substring(i_Pos + 1)
					Next 
				Catch ex As Exception
				End Try
				pvdate_T_str(i) = str_Date_all
				
				'設定表頭---時間
				str_Time_all = userDataSet(11)
				Try
					' Same split as the dates, using "_" as the separator.
					For i = 0 To 5
						i_Pos = str_Time_all.IndexOf("_")
						pvdate_T_str_Time(i) = str_Time_all.Substring(0, i_Pos)
						str_Time_all = str_Time_all.Substring(i_Pos + 1)
					Next 
				Catch ex As Exception
				End Try
				pvdate_T_str_Time(i) = str_Time_all
				
				'===================================================================================
				.ColumnHeader.Cells(1, 2).Text = Form_main.GetStr("before_a_meal")
				.ColumnHeader.Cells(1, 3).Text = Form_main.GetStr("two_hours_after_a_meal")
				.ColumnHeader.Cells(1, 4).Text = Form_main.GetStr("before_a_meal")
				.ColumnHeader.Cells(1, 5).Text = Form_main.GetStr("two_hours_after_a_meal")
				.ColumnHeader.Cells(1, 6).Text = Form_main.GetStr("before_a_meal")
				.ColumnHeader.Cells(1, 7).Text = Form_main.GetStr("two_hours_after_a_meal")
				System.Console.WriteLine("pbs_Datas(9)=" & userDataSet(9))
				
				' Any other count adds no spans beyond the weekday and date spans already made.
				Select Case CInt(userDataSet(9))
					Case 3
						'3餐
						.AddColumnHeaderSpanCell(0, 2, 1, 2)
						.AddColumnHeaderSpanCell(0, 4, 1, 2)
						.AddColumnHeaderSpanCell(0, 6, 1, 2)
						
					Case 4
						'4餐
						.AddColumnHeaderSpanCell(0, 2, 1, 2)
						.AddColumnHeaderSpanCell(0, 4, 1, 2)
						.AddColumnHeaderSpanCell(0, 6, 1, 2)
						.AddColumnHeaderSpanCell(0, 8, 1, 2)
						.ColumnHeader.Cells(0, 8).Text = pvdate_T_str(3) & " (" & pvdate_T_str_Time(3) & ")"
						.ColumnHeader.Cells(1, 8).Text = Form_main.GetStr("before_a_meal")
						.ColumnHeader.Cells(1, 9).Text = Form_main.GetStr("two_hours_after_a_meal")
						
					Case 5
						'5餐
						
						.AddColumnHeaderSpanCell(0, 2, 1, 2)
						.AddColumnHeaderSpanCell(0, 4, 1, 2)
						.AddColumnHeaderSpanCell(0, 6, 1, 2)
						.AddColumnHeaderSpanCell(0, 8, 1, 2)
						.AddColumnHeaderSpanCell(0, 10, 1, 2)
						
						.ColumnHeader.Cells(0, 8).Text = pvdate_T_str(3) & " (" & pvdate_T_str_Time(3) & ")"
						.ColumnHeader.Cells(0, 10).Text = pvdate_T_str(4) & " (" & pvdate_T_str_Time(4) & ")"
						.ColumnHeader.Cells(1, 8).Text = Form_main.GetStr("before_a_meal")
						.ColumnHeader.Cells(1, 9).Text = Form_main.GetStr("two_hours_after_a_meal")
						.ColumnHeader.Cells(1, 10).Text = Form_main.GetStr("before_a_meal")
						.ColumnHeader.Cells(1, 11).Text = Form_main.GetStr("two_hours_after_a_meal")
				End Select
				' Must run before the next three lines, which read the TBox_Period texts it sets.
				init_Time_Period_Location() '初始化時段顯示的文字及位置
				.ColumnHeader.Cells(0, 2).Text = TBox_Period1_Text & " (" & pvdate_T_str_Time(0) & ")"
				.ColumnHeader.Cells(0, 4).Text = TBox_Period2_Text & " (" & pvdate_T_str_Time(1) & ")"
				.ColumnHeader.Cells(0, 6).Text = TBox_Period3_Text & " (" & pvdate_T_str_Time(2) & ")"
				
				' Relies on ColumnCount set earlier, so that the night column is last.
				.AddColumnHeaderSpanCell(0, .ColumnCount - 1, 2, 1) '最後一欄，兩行
				
				.ColumnHeader.Rows(0).Height = 30 '大的那欄高度
				.ColumnHeader.Rows(1).Height = 30 '小的那欄高度
				
				.ColumnHeader.Cells(0, 0).Text = Form_main.GetStr("weekday") ' "星期"
				.ColumnHeader.Cells(0, 1).Text = Form_main.GetStr("_date") ' "日期"
				.ColumnHeader.Cells(0, .ColumnCount - 1).Text = Form_main.GetStr("night")
				
				Table_Change_Size()
				
				.RowCount = 0
				System.Console.WriteLine("====================111")
				' pbs_Total_T(0) gets whichever of entries 12 and 14 compares lower, and
				' pbs_Total_T(1) gets whichever of entries 13 and 15 compares higher.
				If userDataSet(12) >= userDataSet(14) Then
					pbs_Total_T(0) = userDataSet(14)
				Else
					pbs_Total_T(0) = userDataSet(12)
				End If
				If userDataSet(13) >= userDataSet(15) Then
					pbs_Total_T(1) = userDataSet(13)
				Else
					pbs_Total_T(1) = userDataSet(15)
				End If
				
				If Set_Table_Value() = True Then
					' Set_Table_Value returns True when building the table failed; show_Table1
					' then returns True too, and Timer1_Tick builds the table again.
					show_Table1 = True
				End If
				
				System.Console.WriteLine("====================222")
				' Starts at column 2 to skip weekday and date. The last two rows are left out of
				' the conversion.
				For i = 2 To .ColumnCount - 1
					.Columns(i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
					.Columns(i).Locked = True
					' With setting 1, each value is divided by 18 and shown with two decimals, so
					' 120 becomes "6.67". Text that is not a number is left unchanged through the
					' empty Catch.
					If CDbl(userDataSet(4)) = 1 Then
						For p = 0 To .RowCount - 3
							If .Cells(p, i).Text = "" Then
							Else
								Try
									.Cells(p, i).Value = VB.Format(.Cells(p, i).Value / 18, "0.00")
								Catch ex As Exception
								End Try
							End If
							Update()
						Next 
					Else
						For p = 0 To .RowCount - 3
							' Otherwise values are rounded to whole numbers, so 99.6 becomes
							' "100", while blanks and the "HI" and "LO" markers are kept.
							If .Cells(p, i).Text = "" Or .Cells(p, i).Text = "HI" Or .Cells(p, i).Text = "LO" Then
							Else
								Try
									.Cells(p, i).Value = VB.Format(.Cells(p, i).Value, "0")
								Catch ex As Exception
								End Try
							End If
							Update()
						Next 
					End If
				Next 
				
				' Centers every column, including weekday and date.
				For i = 0 To .ColumnCount - 1
					.Columns(i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
				Next 
			End With
			
		Catch ex As Exception
		End Try
		
		' Passing -1 for both sizes asks Windows to trim the process working set. This runs even
		' if building the grid failed.
		If Environment.OSVersion.Platform = PlatformID.Win32NT Then
			SetProcessWorkingSetSize(CInt(System.Diagnostics.Process.GetCurrentProcess.Handle), -1, -1)
		End If
	End Function
#End Region 
End Class
