' Sizes and positions grid and pivot grid controls on the dashboard panel, stacking them down
' columns numbered 1 to 6 that sit side by side. GridSizeLocation takes a row count from
' mDataSource and caps the drawn height at mRowsVisible rows of 20 pixels plus fixed extras. It
' sets the x position from the widths of the columns to the left. The running tops (_gintTop1 to
' _gintTop6), the per-column heights and _gintTotalWidth persist between calls, so each call for a
' column lands below the last one. Callers choose the column through mDashboardColumn before
' calling; the DashboardDrillDown form always uses column 1.
Imports DevExpress.XtraGrid.Columns
Partial Public Class DashboardPanel

    'The following variables are needed to handle the special occasion 
    'where grid columns exceed the width of the panel
    'And causing a need for the horizontal scroll bar
    ''' <summary>
    ''' Sizes a grid or pivot grid by its row count and stacks it under the previous element of
    ''' column mDashboardColumn. The running tops, per-column heights and total width are updated so
    ''' later calls place below and beside it.
    ''' </summary>
    Public Sub GridSizeLocation(ByVal grid As Object, ByVal strFormName As String, ByVal strType As String)
        Dim gridObj As Object = Nothing
        ' Starts at 1 so that a failed read of mDataSource still sizes the control as one row
        ' rather than zero.
        Dim rowCount As Integer = 1
        Dim savedRowsVisible As Integer = mRowsVisible
        ' The comparison is case-sensitive, and any strType other than "Grid" takes the pivot grid
        ' path.
        If strType = "Grid" Then
            gridObj = CType(grid, DevExpress.XtraGrid.GridControl)
            Try
                ' The empty Catch keeps rowCount at 1 if mDataSource or its Rows cannot be read.
                rowCount = mDataSource.Rows.Count
            Catch ex As Exception
            End Try
        Else
            gridObj = CType(grid, DevExpress.XtraPivotGrid.PivotGridControl)
            ' This raises the field for this call only; it is set back before the sub returns.
            mRowsVisible = mRowsVisible + 6
            Try
                rowCount = mDataSource.Rows.Count
            Catch ex As Exception
            End Try
            ' Adding 6 to both rowCount and mRowsVisible keeps the capped-or-not choice the same
            ' as for a plain grid, but makes the pivot grid 120 pixels taller. For example, 10
            ' rows with mRowsVisible 15 become 16 and 21, giving a height of 16*20+27 = 347 plus
            ' skin and footer.
            rowCount = rowCount + 6
        End If

        Try
            With gridObj
                ' Drill-down ignores the incoming mDashboardColumn and forces column 1. It uses
                ' mDefaultWidth when positive, otherwise mColumnWidth1.
                If strFormName = "DashboardDrillDown" Then
                    Dim lngWidth As Integer = 0
                    If mDefaultWidth > 0 Then lngWidth = mDefaultWidth Else lngWidth = mColumnWidth1
                    mDashboardColumn = 1
                    If rowCount > mRowsVisible Then
                        ' Height is (rows*20)+27+_gintSkinAdjust+mFooterHeight. For example, with
                        ' mRowsVisible 10 and 50 data rows the cap applies: 200+27 = 227 before
                        ' the skin and footer additions.
                        .Size = New Size(lngWidth, (mRowsVisible * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                    Else
                        .Size = New Size(lngWidth, (rowCount * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                    End If
                    ' The drill-down location is always the top-left gap, but _gintTop1 still
                    ' grows below.
                    .Location = New System.Drawing.Point(mGapLeft, mGapTop)
                    _gintTop1 += .Size.Height + mGapTop
                    ' This line assigns rather than takes the larger value, so it can shrink a
                    ' width set by earlier calls.
                    _gintTotalWidth = lngWidth + (mGapLeft * 3)
                    _gintTotalHeight1 = _gintTop1
                Else
                    If mDashboardColumn = 1 Then
                        If rowCount > mRowsVisible Then
                            .Size = New Size(mColumnWidth1, (mRowsVisible * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        Else
                            .Size = New Size(mColumnWidth1, (rowCount * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        End If

                        ' A top of 0 marks an empty column. Later controls go one gap below the
                        ' running top. For example, a first control 200 high with gap 10 leaves
                        ' _gintTop1 at 210, so the next control starts at y 220.
                        If _gintTop1 = 0 Then
                            .Location = New System.Drawing.Point(mGapLeft, mGapTop)
                            _gintTop1 += .Size.Height + mGapTop
                        Else
                            .Location = New System.Drawing.Point(mGapLeft, _gintTop1 + mGapTop)
                            _gintTop1 += .Size.Height + mGapTop
                        End If

                        ' Total width only grows. It covers the widths of all columns up to this
                        ' one plus one more gap than the column count, which leaves a right
                        ' margin.
                        If _gintTotalWidth < ((mColumnWidth1 * mDashboardColumn) + mGapLeft * 3) Then
                            _gintTotalWidth = (mColumnWidth1 * mDashboardColumn) + mGapLeft * 3
                        End If
                        ' The per-column height equals the running top, which already includes the
                        ' trailing gap.
                        _gintTotalHeight1 = _gintTop1
                    ElseIf mDashboardColumn = 2 Then
                        If rowCount > mRowsVisible Then
                            .Size = New Size(mColumnWidth2, (mRowsVisible * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        Else
                            .Size = New Size(mColumnWidth2, (rowCount * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        End If

                        If _gintTop2 = 0 Then
                            ' Column 2's x is mColumnWidth1 plus two gaps. For example, width 300
                            ' and gap 10 place it at 320.
                            .Location = New System.Drawing.Point(mColumnWidth1 + (mGapLeft * mDashboardColumn), mGapTop)
                            _gintTop2 += .Size.Height + mGapTop
                        Else
                            .Location = New Point((mColumnWidth1 + (mGapLeft * mDashboardColumn)), _gintTop2 + mGapTop)
                            _gintTop2 += .Size.Height + mGapTop
                        End If
                        ' Four gaps cover the left margin, the space between columns 1 and 2, and
                        ' a right margin.
                        If _gintTotalWidth < (mColumnWidth1 + mColumnWidth2 + (mGapLeft * 4)) Then
                            _gintTotalWidth = mColumnWidth1 + mColumnWidth2 + (mGapLeft * 4)
                        End If
                        _gintTotalHeight2 = _gintTop2
                    ElseIf mDashboardColumn = 3 Then
                        If rowCount > mRowsVisible Then
                            .Size = New Size(mColumnWidth3, (mRowsVisible * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        Else
                            .Size = New Size(mColumnWidth3, (rowCount * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        End If

                        If _gintTop3 = 0 Then
                            ' Column 3's x is the sum of the widths of columns 1 and 2 plus three
                            ' gaps. Each later column adds the previous column's width and one
                            ' more gap in the same way.
                            .Location = New Point((mColumnWidth1 + mColumnWidth2 + (mGapLeft * mDashboardColumn)), mGapTop)
                            _gintTop3 += .Size.Height + mGapTop
                        Else
                            .Location = New Point((mColumnWidth1 + mColumnWidth2 + (mGapLeft * mDashboardColumn)), _gintTop3 + mGapTop)
                            _gintTop3 += .Size.Height + mGapTop
                        End If
                        ' Each column raises the total width to the sum of its own and all earlier
                        ' column widths plus column number + 2 gaps.
                        If _gintTotalWidth < (mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + (mGapLeft * 5)) Then
                            _gintTotalWidth = mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + (mGapLeft * 5)
                        End If
                        _gintTotalHeight3 = _gintTop3
                    ElseIf mDashboardColumn = 4 Then
                        If rowCount > mRowsVisible Then
                            .Size = New Size(mColumnWidth4, (mRowsVisible * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        Else
                            .Size = New Size(mColumnWidth4, (rowCount * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        End If

                        If _gintTop4 = 0 Then
                            ' Column 4 uses the same stacking rule with its own running top,
                            ' _gintTop4.
                            .Location = New Point((mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + (mGapLeft * mDashboardColumn)), mGapTop)
                            _gintTop4 += .Size.Height + mGapTop
                        Else
                            .Location = New Point((mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + (mGapLeft * mDashboardColumn)), _gintTop4 + mGapTop)
                            _gintTop4 += .Size.Height + mGapTop
                        End If
                        If _gintTotalWidth < (mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + (mGapLeft * 6)) Then
                            _gintTotalWidth = mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + (mGapLeft * 6)
                        End If
                        _gintTotalHeight4 = _gintTop4
                    ElseIf mDashboardColumn = 5 Then
                        If rowCount > mRowsVisible Then
                            .Size = New Size(mColumnWidth5, (mRowsVisible * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        Else
                            .Size = New Size(mColumnWidth5, (rowCount * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        End If

                        If _gintTop5 = 0 Then
                            ' Column 5 starts after the summed widths of columns 1 to 4 plus five
                            ' gaps.
                            .Location = New Point((mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + (mGapLeft * mDashboardColumn)), mGapTop)
                            _gintTop5 += .Size.Height + mGapTop
                        Else
                            .Location = New Point((mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + (mGapLeft * mDashboardColumn)), _gintTop5 + mGapTop)
                            _gintTop5 += .Size.Height + mGapTop
                        End If
                        If _gintTotalWidth < (mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + (mGapLeft * 7)) Then
                            _gintTotalWidth = mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + (mGapLeft * 7)
                        End If
                        _gintTotalHeight5 = _gintTop5
                    ElseIf mDashboardColumn = 6 Then
                        If rowCount > mRowsVisible Then
                            .Size = New Size(mColumnWidth6, (mRowsVisible * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        Else
                            .Size = New Size(mColumnWidth6, (rowCount * 20) + 27 + _gintSkinAdjust + mFooterHeight)
                        End If

                        If _gintTop6 = 0 Then
                            ' Column 6 is the last column handled. Any other mDashboardColumn
                            ' value leaves the control's size and location unchanged and updates
                            ' no totals.
                            .Location = New Point((mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + (mGapLeft * mDashboardColumn)), mGapTop)
                            _gintTop6 += .Size.Height + mGapTop
                        Else
                            .Location = New Point((mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + (mGapLeft * mDashboardColumn)), _gintTop6 + mGapTop)
                            _gintTop6 += .Size.Height + mGapTop
                        End If
                        If _gintTotalWidth < (mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + mColumnWidth6 + (mGapLeft * 8)) Then
                            _gintTotalWidth = mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + mColumnWidth6 + (mGapLeft * 8)
                        End If
                        _gintTotalHeight6 = _gintTop6
                    End If
                End If


            End With
        Catch ex As Exception
            ' A failure while setting Size or Location is logged and swallowed. The running top
            ' and totals after the failing step are then not updated for this control.
            Log.UpdateLog(ex.Message, "")
        End Try
        ' This restore runs after the Try, so it also runs when an error was logged. That stops
        ' the pivot path's +6 from carrying into later calls.
        mRowsVisible = savedRowsVisible
    End Sub
End Class
