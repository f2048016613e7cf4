' Applies a chosen DevExpress skin across the app and maps each skin to the colours used for
' selected grid rows. UpdateSkin turns the incoming name into one canonical name in the shared
' _gstrSkin. It then swaps button glyphs and the lblLine divider on Dashboard and PanelSetting,
' applies the skin to the given form and to the default look-and-feel, and finally recolours combo
' boxes that sit in panels on the form's scrollable area. The two colour functions take a skin
' name and return a back or fore colour for selected grid rows. All three log any exception
' through UpdateLog instead of rethrowing it.
Imports DevExpress.UserSkins
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPivotGrid
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Math
Imports DevExpress.Charts
''' <summary>
''' Members here share the global _gstrSkin, and UpdateSkin also uses _gstrTabPage and
''' _gstrScrollable to locate the Dashboard's scrollable container.
''' </summary>
Module Skin

    ''' <summary>
    ''' Several names are accepted as aliases: "Dashboard Blue" becomes "iRely Blue", "Asphalt
    ''' World" becomes "The Asphalt World", and "Imaginary" becomes "iMaginary". A name that matches
    ''' no branch leaves _gstrSkin at its previous value, so the previously stored skin is applied
    ''' to frm and the default look-and-feel again.
    ''' </summary>
    Public Sub UpdateSkin(ByVal strSkin As String, ByVal frm As XtraForm)
        ' Holds the name of the control currently being visited in the recolouring loops below.
        Dim strControl As String

        Try
            ' Each branch chooses a glyph set. Money Twins, Blend, Black and Blue use the Help2
            ' and Delete2 images, and the other skins use Help and Delete.
            If strSkin = "iRely Blue" Or strSkin = "Dashboard Blue" Then
                _gstrSkin = "iRely Blue"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete
                ' lblLine is shown, with a border colour matched to the skin, only for iRely Blue,
                ' Blend, Office Silver, Office Pink, Office Green and Holiday; every other branch
                ' hides it.
                Dashboard.lblLine.Appearance.BorderColor = Color.FromArgb(171, 193, 222)
                Dashboard.lblLine.Visible = True
            ElseIf strSkin = "Caramel" Then
                _gstrSkin = "Caramel"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete
                Dashboard.lblLine.Visible = False
            ElseIf strSkin = "Lilian" Then
                _gstrSkin = "Lilian"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete
                Dashboard.lblLine.Visible = False
            ElseIf strSkin = "Money Twins" Then
                _gstrSkin = "Money Twins"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help2
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete2
                Dashboard.lblLine.Visible = False
            ElseIf strSkin = "Blend" Then
                _gstrSkin = "Blend"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help2
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete2
                ' Only this branch changes Connection.btnDelete, so switching from Blend to
                ' another skin leaves the Delete2 glyph on that button.
                Connection.btnDelete.LargeGlyph = My.Resources.Delete2
                Dashboard.lblLine.Appearance.BorderColor = Color.FromArgb(106, 106, 106)
                Dashboard.lblLine.Visible = True
            ElseIf strSkin = "Office Silver" Then
                _gstrSkin = "Office Silver"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete
                Dashboard.lblLine.Appearance.BorderColor = Color.FromArgb(176, 182, 188)
                Dashboard.lblLine.Visible = True
            ElseIf strSkin = "Office Pink" Then
                _gstrSkin = "Office Pink"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete
                Dashboard.lblLine.Appearance.BorderColor = Color.FromArgb(147, 114, 122)
                Dashboard.lblLine.Visible = True
            ElseIf strSkin = "Office Green" Then
                _gstrSkin = "Office Green"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete
                Dashboard.lblLine.Appearance.BorderColor = Color.FromArgb(111, 145, 123)
                Dashboard.lblLine.Visible = True
            ElseIf strSkin = "Asphalt World" Or strSkin = "The Asphalt World" Then
                ' The stored name is the longer form. Later comparisons against _gstrSkin,
                ' including those in the colour loops, depend on that exact spelling.
                _gstrSkin = "The Asphalt World"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete
                Dashboard.lblLine.Visible = False
            ElseIf strSkin = "Black" Then
                _gstrSkin = "Black"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help2
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete2
                Dashboard.lblLine.Visible = False
            ElseIf strSkin = "Blue" Then
                _gstrSkin = "Blue"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help2
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete2
                Dashboard.lblLine.Visible = False
            ElseIf strSkin = "Imaginary" Or strSkin = "iMaginary" Then
                _gstrSkin = "iMaginary"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete
                Dashboard.lblLine.Visible = False
            ElseIf strSkin = "Holiday" Then
                _gstrSkin = "Holiday"
                Dashboard.btnConnection.LargeGlyph = My.Resources.Connect
                Dashboard.btnHelp.LargeGlyph = My.Resources.Help
                PanelSetting.btnDelete.LargeGlyph = My.Resources.Delete
                Dashboard.lblLine.Appearance.BorderColor = Color.FromArgb(171, 193, 222)
                Dashboard.lblLine.Visible = True
            End If

            ' This must run after the branch chain, because it reads the _gstrSkin value just
            ' chosen. Setting both the form and UserLookAndFeel.Default skins the form passed in
            ' as well as any control that follows the default look-and-feel.
            frm.LookAndFeel.SkinName = _gstrSkin
            DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = _gstrSkin

            ' The Dashboard nests its panels as tabDashboard, then the tab page named by
            ' _gstrTabPage, then the container named by _gstrScrollable. If any of these names is
            ' not found, Controls.Item returns Nothing and the next .Controls access throws. That
            ' exception is caught and logged after the skin has already been applied, so only the
            ' combo recolouring is skipped.
            If frm.Name = "Dashboard" Then

                'Modifying combo box backcolor
                For Each p As System.Windows.Forms.Control In frm.Controls.Item("tabDashboard").Controls.Item(_gstrTabPage).Controls.Item(_gstrScrollable).Controls
                    strControl = p.Name
                    ' Only combo boxes that are direct children of a PanelControl are recoloured.
                    ' Combos placed directly on the scrollable container, or nested deeper, keep
                    ' their current BackColor.
                    If TypeOf (p) Is PanelControl Then
                        For Each c As System.Windows.Forms.Control In p.Controls

                            If TypeOf (c) Is ComboBoxEdit Then
                                strControl = c.Name
                                ' Every canonical name set above has an entry here; for example,
                                ' "Dashboard Blue" was stored as "iRely Blue" and gives (243, 248,
                                ' 255). Because _gstrSkin holds the canonical name, the first
                                ' operand of each Or is the one that matches. This table is
                                ' repeated in the other branch, so both copies must change
                                ' together.
                                If _gstrSkin = "iRely Blue" Then
                                    c.BackColor = Color.FromArgb(243, 248, 255)
                                ElseIf _gstrSkin = "Money Twins" Or _gstrSkin = "Blue" Or _gstrSkin = "Holiday" Then
                                    c.BackColor = Color.FromArgb(227, 239, 255)
                                ElseIf _gstrSkin = "Blend" Then
                                    c.BackColor = Color.FromArgb(131, 131, 131)
                                ElseIf _gstrSkin = "Office Silver" Then
                                    c.BackColor = Color.FromArgb(233, 237, 241)
                                ElseIf _gstrSkin = "Office Pink" Then
                                    c.BackColor = Color.FromArgb(238, 222, 226)
                                ElseIf _gstrSkin = "Office Green" Then
                                    c.BackColor = Color.FromArgb(222, 239, 229)
                                ElseIf _gstrSkin = "Caramel" Then
                                    c.BackColor = Color.FromArgb(247, 245, 241)
                                ElseIf _gstrSkin = "Lilian" Then
                                    c.BackColor = Color.FromArgb(249, 249, 251)
                                ElseIf _gstrSkin = "The Asphalt World" Or _gstrSkin = "Asphalt World" Then
                                    c.BackColor = Color.FromArgb(253, 253, 253)
                                ElseIf _gstrSkin = "Black" Then
                                    c.BackColor = Color.FromArgb(230, 230, 230)
                                ElseIf _gstrSkin = "iMaginary" Or _gstrSkin = "Imaginary" Then
                                    c.BackColor = Color.FromArgb(250, 250, 250)
                                End If
                            End If

                        Next
                    End If
                Next

            Else

                ' Any form other than the Dashboard must have a direct child named
                ' scrDrillDownScrollable. The walk and the colour table are the same as in the
                ' Dashboard branch.
                For Each p As System.Windows.Forms.Control In frm.Controls.Item("scrDrillDownScrollable").Controls
                    strControl = p.Name
                    If TypeOf (p) Is PanelControl Then
                        For Each c As System.Windows.Forms.Control In p.Controls
                            If TypeOf (c) Is ComboBoxEdit Then
                                strControl = c.Name
                                If _gstrSkin = "iRely Blue" Then
                                    c.BackColor = Color.FromArgb(243, 248, 255)
                                ElseIf _gstrSkin = "Money Twins" Or _gstrSkin = "Blue" Or _gstrSkin = "Holiday" Then
                                    c.BackColor = Color.FromArgb(227, 239, 255)
                                ElseIf _gstrSkin = "Blend" Then
                                    c.BackColor = Color.FromArgb(131, 131, 131)
                                ElseIf _gstrSkin = "Office Silver" Then
                                    c.BackColor = Color.FromArgb(233, 237, 241)
                                ElseIf _gstrSkin = "Office Pink" Then
                                    c.BackColor = Color.FromArgb(238, 222, 226)
                                ElseIf _gstrSkin = "Office Green" Then
                                    c.BackColor = Color.FromArgb(222, 239, 229)
                                ElseIf _gstrSkin = "Caramel" Then
                                    c.BackColor = Color.FromArgb(247, 245, 241)
                                ElseIf _gstrSkin = "Lilian" Then
                                    c.BackColor = Color.FromArgb(249, 249, 251)
                                ElseIf _gstrSkin = "The Asphalt World" Or _gstrSkin = "Asphalt World" Then
                                    c.BackColor = Color.FromArgb(253, 253, 253)
                                ElseIf _gstrSkin = "Black" Then
                                    c.BackColor = Color.FromArgb(230, 230, 230)
                                ElseIf _gstrSkin = "iMaginary" Or _gstrSkin = "Imaginary" Then
                                    c.BackColor = Color.FromArgb(250, 250, 250)
                                End If
                            End If
                        Next
                    End If
                Next

            End If

        Catch ex As Exception
            ' An exception at any step abandons the remaining steps. If a glyph assignment fails,
            ' for example, neither the form nor the default look-and-feel receives the new skin.
            ' The error is only logged, so the caller is not told.
            UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' The result is the back colour for a selected grid row. A name with no branch, including
    ''' "Dashboard Blue", falls out of the If chain, and the function then returns the default Color
    ''' value (Color.Empty). Callers should therefore pass the canonical _gstrSkin rather than a raw
    ''' alias.
    ''' </summary>
    Public Function SkinGridRowSelectBackColor(ByVal strSkin As String) As Color
        Try
            If strSkin = "iRely Blue" Then
                Return Color.FromArgb(120, 156, 202)
            ElseIf strSkin = "Caramel" Then
                Return Color.FromArgb(145, 132, 122)
            ElseIf strSkin = "Money Twins" Then
                Return Color.FromArgb(154, 192, 236)
            ElseIf strSkin = "Lilian" Then
                Return Color.FromArgb(201, 206, 226)
            ElseIf strSkin = "Blend" Then
                ' For Blend, and likewise for Office Silver, the selection back colour equals the
                ' combo box colour that UpdateSkin sets for that skin.
                Return Color.FromArgb(131, 131, 131)
            ElseIf strSkin = "Asphalt World" Or strSkin = "The Asphalt World" Then
                Return Color.FromArgb(235, 236, 239)
            ElseIf strSkin = "Imaginary" Or strSkin = "iMaginary" Then
                Return Color.FromArgb(200, 200, 200)
            ElseIf strSkin = "Office Silver" Then
                Return Color.FromArgb(233, 237, 241)
            ElseIf strSkin = "Office Green" Then
                Return Color.FromArgb(146, 177, 156)
            ElseIf strSkin = "Office Pink" Then
                Return Color.FromArgb(179, 150, 157)
            ElseIf strSkin = "Black" Then
                Return Color.FromArgb(64, 64, 64)
            ElseIf strSkin = "Blue" Then
                Return Color.FromArgb(65, 100, 155)
            ElseIf strSkin = "Holiday" Then
                Return Color.FromArgb(173, 206, 242)
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Function

    ''' <summary>
    ''' This is paired with SkinGridRowSelectBackColor and uses the same names and aliases. A dark
    ''' selection back colour gets White text and a light one gets Black. For example, "Black" pairs
    ''' (64, 64, 64) with White, and "Office Silver" pairs (233, 237, 241) with Black. An unmatched
    ''' name again returns Color.Empty.
    ''' </summary>
    Public Function SkinGridRowSelectForeColor(ByVal strSkin As String) As Color
        Try
            If strSkin = "iRely Blue" Then
                Return Color.White
            ElseIf strSkin = "Caramel" Then
                Return Color.White
            ElseIf strSkin = "Money Twins" Then
                ' Money Twins is the only skin whose selected-row text is neither white nor black:
                ' a darker blue (51, 105, 170) over its light blue back colour (154, 192, 236).
                Return Color.FromArgb(51, 105, 170)
            ElseIf strSkin = "Lilian" Then
                Return Color.Black
            ElseIf strSkin = "Blend" Then
                Return Color.White
            ElseIf strSkin = "Asphalt World" Or strSkin = "The Asphalt World" Then
                Return Color.Black
            ElseIf strSkin = "Imaginary" Or strSkin = "iMaginary" Then
                Return Color.Black
            ElseIf strSkin = "Office Silver" Then
                Return Color.Black
            ElseIf strSkin = "Office Green" Then
                Return Color.White
            ElseIf strSkin = "Office Pink" Then
                Return Color.White
            ElseIf strSkin = "Black" Then
                Return Color.White
            ElseIf strSkin = "Blue" Then
                Return Color.White
            ElseIf strSkin = "Holiday" Then
                ' Holiday pairs Black text with its light blue selection back colour (173, 206,
                ' 242).
                Return Color.Black
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Function
End Module
