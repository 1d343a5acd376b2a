Namespace Manage
Partial Public Class ManageCon

    ''' <summary>
    ''' Applies a fixed pixel layout to Order_frm, chosen by ShareValue.screenWidth and
    ''' screenHeight. Any property a branch does not set keeps its current value, so branches differ
    ''' in what they leave untouched as well as in what they set.
    ''' </summary>
    Function check_environment() As Boolean

        ' This branch must stay ahead of the next one. Heights 700 and 720 also pass its
        ' screenHeight < 900 test, so swapping the two would give these heights the taller-button
        ' layout. Widths are compared exactly, so 1279 or 1281 falls through to the default.
        If ShareValue.screenWidth = 1280 AndAlso (ShareValue.screenHeight = 700 OrElse ShareValue.screenHeight = 720) Then
            ' The six b_Gback and b_Gnext values here are written the same way in all four
            ' branches. b_Gback covers y 1 to 51 (1 + 50) and b_Gnext starts at 53, which leaves a
            ' 2 px gap between them. A change meant for every screen therefore has to be repeated
            ' in each branch.
            Order_frm.b_Gback.Width = 71
            Order_frm.b_Gback.Height = 50
            Order_frm.b_Gnext.Width = 71
            Order_frm.b_Gnext.Height = 50
            Order_frm.b_Gback.Location = New Point(3, 1)
            Order_frm.b_Gnext.Location = New Point(3, 53)

            ' GroupBox2's size and the fonts and locations of l_oname, l_oname_eng, l_oqty and
            ' l_oprice are identical in all four branches. Among the header labels, only Label3 is
            ' handled differently, and only in the other 1280 layout.
            Order_frm.GroupBox2.Width = 963
            Order_frm.GroupBox2.Height = 50
            Order_frm.l_oname.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oname.Location = New Point(8, 8)
            Order_frm.l_oname_eng.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oname_eng.Location = New Point(248, 8)
            Order_frm.l_oqty.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oqty.Location = New Point(32, 8)
            Order_frm.l_oprice.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oprice.Location = New Point(33, 8)
            ' Label3, Label2 and t_total all finish at 12 pt bold in every branch. The other 1280
            ' layout reaches that same end state for Label3 by way of an intermediate 14 pt font.
            Order_frm.Label3.Font = New Font("Tahoma", 12, FontStyle.Bold)
            Order_frm.Label2.Font = New Font("Tahoma", 12, FontStyle.Bold)
            Order_frm.t_total.Font = New Font("Tahoma", 12, FontStyle.Bold)

            ' Y offsets step by 55 or 56 px, for example 8 to 64 to 120. With the 54 px height set
            ' below, that leaves a 1 to 2 px gap, so change the offsets and heights together.
            Order_frm.Button2.Location = New Point(1, 8)
            Order_frm.Button3.Location = New Point(1, 64)
            Order_frm.Button5.Location = New Point(1, 120)
            Order_frm.Button4.Location = New Point(1, 175)

            ' Button13 to Button16 continue the column begun by Button2 to Button4, at y 231, 286,
            ' 341 and 397. With the 54 px height set below, Button16 ends at 397 + 54 = 451 in
            ' this layout.
            Order_frm.Button13.Location = New Point(1, 231)
            Order_frm.Button14.Location = New Point(1, 286)
            Order_frm.Button19.Location = New Point(1, 341)
            Order_frm.Button16.Location = New Point(1, 397)


            ' All eight left-column buttons are 47 px wide in every layout. Only their heights,
            ' and in one layout their y positions, change from branch to branch.
            Order_frm.Button2.Width = 47
            Order_frm.Button3.Width = 47
            Order_frm.Button5.Width = 47
            Order_frm.Button4.Width = 47
            Order_frm.Button13.Width = 47
            Order_frm.Button14.Width = 47
            Order_frm.Button19.Width = 47
            Order_frm.Button16.Width = 47

            ' t_total is 120 by 36 px and Panel8 is 130 px wide in all four branches, so these
            ' three values never depend on the screen size.
            Order_frm.t_total.Width = 120
            Order_frm.Panel8.Width = 130

            Order_frm.t_total.Height = 36

            ' At 54 px these are the shortest left-column buttons of the four layouts, which use
            ' 54, 64, 57 and 61.
            Order_frm.Button2.Height = 54
            Order_frm.Button3.Height = 54
            Order_frm.Button5.Height = 54
            Order_frm.Button4.Height = 54

            Order_frm.Button13.Height = 54
            Order_frm.Button14.Height = 54
            Order_frm.Button19.Height = 54
            Order_frm.Button16.Height = 54

            ' The font pattern for the left column is the same in every branch. Button13 and
            ' Button14 get 9 pt bold, and the other six get 8 pt regular.
            Order_frm.Button2.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button3.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button5.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button4.Font = New Font("Tahoma", 8, FontStyle.Regular)

            Order_frm.Button13.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button14.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button19.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button16.Font = New Font("Tahoma", 8, FontStyle.Regular)

            ' Only the five right-column buttons that also receive an image get a 9 pt bold font
            ' here. Btn_HoldPage and b_save, like Button12 and Button10, keep whatever font they
            ' already have.
            Order_frm.btn_PrintKit.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button7.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button8.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button9.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button11.Font = New Font("Tahoma", 9, FontStyle.Bold)

            ' Button12 and Button10 get a position and size in every layout, but never a font or
            ' image.
            Order_frm.btn_PrintKit.Location = New Point(3, 15)
            ' The x values creep from 3 to 6 across the first five buttons and then stay at 6. The
            ' y values step by 55 px: 15, 70, 125 and so on up to 345. With the 62 px heights set
            ' below, btn_PrintKit spans 15 to 77 while Button7 starts at 70. Keep the positions
            ' and heights in step when editing.
            Order_frm.Button7.Location = New Point(3, 70)
            Order_frm.Button8.Location = New Point(4, 125)
            Order_frm.Button9.Location = New Point(5, 180)
            Order_frm.Button11.Location = New Point(6, 235)
            Order_frm.Button12.Location = New Point(6, 290)
            Order_frm.Button10.Location = New Point(6, 345)

            ' Right-column widths are 79 px in this layout, in the 1366/1360 layout and in the
            ' default layout. The other 1280 layout widens them to 89 px.
            Order_frm.btn_PrintKit.Width = 79
            Order_frm.Button7.Width = 79
            Order_frm.Button8.Width = 79
            Order_frm.Button9.Width = 79
            Order_frm.Button11.Width = 79
            Order_frm.Button12.Width = 79
            Order_frm.Button10.Width = 79
            Order_frm.b_save.Width = 79

            ' In this layout the seven positioned right-column buttons and Btn_HoldPage share a
            ' single 62 px height, and b_save alone is 53 px. The 1366/1360 and default layouts
            ' split these same buttons into 69, 63 and 53 px tiers instead.
            Order_frm.btn_PrintKit.Height = 62
            Order_frm.Button7.Height = 62
            Order_frm.Button8.Height = 62
            Order_frm.Btn_HoldPage.Height = 62
            Order_frm.Button9.Height = 62
            Order_frm.Button11.Height = 62
            Order_frm.Button12.Height = 62
            Order_frm.Button10.Height = 62
            Order_frm.b_save.Height = 53

            ' The 1366/1360 and default layouts give Button8 Money_Coin48 instead of
            ' Money_Coin_Icon36.
            Order_frm.btn_PrintKit.Image = My.Resources.pan_icon_46
            Order_frm.Button7.Image = My.Resources.Cash_register_48
            Order_frm.Button8.Image = My.Resources.Money_Coin_Icon36
            ' Button9 and Button11 get bill38 and user32 in every branch. Only the images of
            ' btn_PrintKit, Button7 and Button8 change between layouts.
            Order_frm.Button9.Image = My.Resources.bill38
            Order_frm.Button11.Image = My.Resources.user32

            ' Panel2 is 81 px tall in all four branches. GroupBox7 is 730 by 70 everywhere except
            ' the other 1280 layout, which makes it 877 by 75.
            Order_frm.GroupBox7.Height = 70
            Order_frm.GroupBox7.Width = 730
            Order_frm.Panel2.Height = 81

            ' Button15's x of 731 sits one past GroupBox7's width of 730 set just above. Change
            ' the two together.
            Order_frm.Button15.Location = New Point(731, 3)
            ' Button15 and Button1 are both 70 px tall, the same as GroupBox7's height here. In
            ' every branch, Button1 gets only its height from this method, never a width or a
            ' location.
            Order_frm.Button15.Width = 80
            Order_frm.Button15.Height = 70
            Order_frm.Button1.Height = 70

        ElseIf ShareValue.screenWidth = 1280 AndAlso ShareValue.screenHeight < 900 Then
            ' This branch is reached for width 1280 with any height below 900 other than 700 and
            ' 720, for example 1280x768 or 1280x800. A size such as 1280x900 or 1280x1024 fails
            ' this test and falls through to the default layout.
            Order_frm.b_Gback.Width = 71
            Order_frm.b_Gback.Height = 50
            Order_frm.b_Gnext.Width = 71
            Order_frm.b_Gnext.Height = 50
            Order_frm.b_Gback.Location = New Point(3, 1)
            Order_frm.b_Gnext.Location = New Point(3, 53)

            Order_frm.GroupBox2.Width = 963
            Order_frm.GroupBox2.Height = 50
            Order_frm.l_oname.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oname.Location = New Point(8, 8)
            Order_frm.l_oname_eng.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oname_eng.Location = New Point(248, 8)
            ' Only this layout gives Label3 a position. The 14 pt font is replaced by the 12 pt
            ' one set further down.
            Order_frm.Label3.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.Label3.Location = New Point(5, 8)
            Order_frm.l_oqty.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oqty.Location = New Point(32, 8)
            Order_frm.l_oprice.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oprice.Location = New Point(33, 8)


            ' Y offsets here step by 57 or 58 px, for example 8 to 66 to 124, against the 64 px
            ' height set below.
            Order_frm.Button2.Location = New Point(1, 8)
            Order_frm.Button3.Location = New Point(1, 66)
            Order_frm.Button5.Location = New Point(1, 124)
            Order_frm.Button4.Location = New Point(1, 181)

            ' Button16 ends at 411 + 64 = 475 in this layout. That is 24 px lower than the 451
            ' reached in the 700/720 layout, so this column needs the taller form area.
            Order_frm.Button13.Location = New Point(1, 239)
            Order_frm.Button14.Location = New Point(1, 296)
            Order_frm.Button19.Location = New Point(1, 353)
            Order_frm.Button16.Location = New Point(1, 411)


            Order_frm.Button2.Width = 47
            Order_frm.Button3.Width = 47
            Order_frm.Button5.Width = 47
            Order_frm.Button4.Width = 47
            Order_frm.Button13.Width = 47
            Order_frm.Button14.Width = 47
            Order_frm.Button19.Width = 47
            Order_frm.Button16.Width = 47

            ' With a 57 or 58 px step and a 64 px height, each button's bottom edge passes the
            ' next button's top. Button2, for example, spans 8 to 72, while Button3 starts at 66.
            Order_frm.Button2.Height = 64
            Order_frm.Button3.Height = 64
            Order_frm.Button5.Height = 64
            Order_frm.Button4.Height = 64

            Order_frm.Button13.Height = 64
            Order_frm.Button14.Height = 64
            Order_frm.Button19.Height = 64
            Order_frm.Button16.Height = 64

            ' Only this layout sets b_Lback and b_Lnext. The others keep whatever widths these
            ' buttons already have.
            Order_frm.b_Lback.Width = 75
            Order_frm.b_Lnext.Width = 75

            Order_frm.Button2.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button3.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button5.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button4.Font = New Font("Tahoma", 8, FontStyle.Regular)

            Order_frm.Button13.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button14.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button19.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button16.Font = New Font("Tahoma", 8, FontStyle.Regular)

            Order_frm.btn_PrintKit.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button7.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button8.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button9.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button11.Font = New Font("Tahoma", 9, FontStyle.Bold)

            Order_frm.Label2.Font = New Font("Tahoma", 12, FontStyle.Bold)
            ' This 12 pt size is the one Label3 ends with in this layout.
            Order_frm.Label3.Font = New Font("Tahoma", 12, FontStyle.Bold)
            Order_frm.t_total.Font = New Font("Tahoma", 12, FontStyle.Bold)

            Order_frm.t_total.Width = 120
            Order_frm.t_total.Height = 36

            ' The right-column y values step by 59 px (15, 74, 133, 192, 251, 310) and then by 58
            ' and 60 px (368, 428). That is wider than the 55 px step used in the other three
            ' layouts. The x values again creep from 3 to 6.
            Order_frm.btn_PrintKit.Location = New Point(3, 15)
            Order_frm.Button7.Location = New Point(3, 74)
            Order_frm.Button8.Location = New Point(4, 133)
            Order_frm.Button9.Location = New Point(5, 192)
            Order_frm.Button11.Location = New Point(6, 251)
            Order_frm.Button12.Location = New Point(6, 310)
            Order_frm.Button10.Location = New Point(6, 368)
            ' Only this layout positions b_save. The others set just its size.
            Order_frm.b_save.Location = New Point(6, 428)


            Order_frm.Panel8.Width = 130
            ' At 89 px the column is 10 px wider than the 79 px used elsewhere. Every right-column
            ' button, together with Btn_HoldPage and b_save, takes the new width here.
            Order_frm.btn_PrintKit.Width = 89
            Order_frm.Button7.Width = 89
            Order_frm.Button8.Width = 89
            ' Only this layout sets Btn_HoldPage's width. The others set just its height.
            Order_frm.Btn_HoldPage.Width = 89
            Order_frm.Button9.Width = 89
            Order_frm.Button11.Width = 89
            Order_frm.Button12.Width = 89
            Order_frm.Button10.Width = 89
            Order_frm.b_save.Width = 89


            ' btn_PrintKit, Button7, Button8 and Btn_HoldPage get 78 px, and the rest get 66 px.
            Order_frm.btn_PrintKit.Height = 78
            Order_frm.Button7.Height = 78
            Order_frm.Button8.Height = 78
            Order_frm.Button9.Height = 66
            Order_frm.Button11.Height = 66
            Order_frm.Button12.Height = 66
            Order_frm.Button10.Height = 66
            Order_frm.b_save.Height = 66
            Order_frm.Btn_HoldPage.Height = 78

            ' btn_PrintKit, Button7 and Button8 get images that no other branch uses. Button9 and
            ' Button11 keep the shared bill38 and user32.
            Order_frm.btn_PrintKit.Image = My.Resources.pan_icon_771
            Order_frm.Button7.Image = My.Resources.Cash_register_64
            Order_frm.Button8.Image = My.Resources.Money_Coin_Icon1
            Order_frm.Button9.Image = My.Resources.bill38
            Order_frm.Button11.Image = My.Resources.user32

            ' GroupBox7 widens to 877 here, but Button15 is not moved in this layout, so it keeps
            ' its current location.
            Order_frm.GroupBox7.Height = 75
            Order_frm.GroupBox7.Width = 877
            Order_frm.Panel2.Height = 81

            ' Button15 is 85 px wide here, against 80 px in the other three layouts. Button1 again
            ' gets only its 70 px height.
            Order_frm.Button15.Width = 85
            Order_frm.Button15.Height = 70
            Order_frm.Button1.Height = 70

        ElseIf (ShareValue.screenWidth = 1366 OrElse ShareValue.screenWidth = 1360) AndAlso ShareValue.screenHeight = 768 Then
            ' This branch matches only 1366x768 and 1360x768. A size such as 1366x720 or 1360x800
            ' falls through to the default. Apart from the 57 px left-column height, every value
            ' here equals the default branch, so most edits have to be made in both.
            Order_frm.b_Gback.Width = 71
            Order_frm.b_Gback.Height = 50
            Order_frm.b_Gnext.Width = 71
            Order_frm.b_Gnext.Height = 50
            Order_frm.b_Gback.Location = New Point(3, 1)
            Order_frm.b_Gnext.Location = New Point(3, 53)

            Order_frm.GroupBox2.Width = 963
            Order_frm.GroupBox2.Height = 50
            Order_frm.l_oname.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oname.Location = New Point(8, 8)
            Order_frm.l_oname_eng.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oname_eng.Location = New Point(248, 8)
            Order_frm.l_oqty.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oqty.Location = New Point(32, 8)
            Order_frm.l_oprice.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oprice.Location = New Point(33, 8)
            Order_frm.Label3.Font = New Font("Tahoma", 12, FontStyle.Bold)
            Order_frm.Label2.Font = New Font("Tahoma", 12, FontStyle.Bold)
            Order_frm.t_total.Font = New Font("Tahoma", 12, FontStyle.Bold)

            ' The left-column y positions are the same as in the 700/720 layout. With 57 px
            ' heights, each button ends 1 to 2 px below the next one's top: Button2 spans 8 to 65,
            ' while Button3 starts at 64.
            Order_frm.Button2.Location = New Point(1, 8)
            Order_frm.Button3.Location = New Point(1, 64)
            Order_frm.Button5.Location = New Point(1, 120)
            Order_frm.Button4.Location = New Point(1, 175)

            Order_frm.Button13.Location = New Point(1, 231)
            Order_frm.Button14.Location = New Point(1, 286)
            Order_frm.Button19.Location = New Point(1, 341)
            Order_frm.Button16.Location = New Point(1, 397)


            Order_frm.Button2.Width = 47
            Order_frm.Button3.Width = 47
            Order_frm.Button5.Width = 47
            Order_frm.Button4.Width = 47
            Order_frm.Button13.Width = 47
            Order_frm.Button14.Width = 47
            Order_frm.Button19.Width = 47
            Order_frm.Button16.Width = 47

            Order_frm.t_total.Width = 120
            Order_frm.Panel8.Width = 130

            Order_frm.t_total.Height = 36

            Order_frm.Button2.Height = 57
            Order_frm.Button3.Height = 57
            Order_frm.Button5.Height = 57
            Order_frm.Button4.Height = 57

            Order_frm.Button13.Height = 57
            Order_frm.Button14.Height = 57
            Order_frm.Button19.Height = 57
            Order_frm.Button16.Height = 57

            ' Only the 1366/1360 and default layouts set Button2's image. Both 1280 layouts leave
            ' its image as it is.
            Order_frm.Button2.Image = My.Resources.plus43
            Order_frm.Button2.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button3.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button5.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button4.Font = New Font("Tahoma", 8, FontStyle.Regular)

            Order_frm.Button13.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button14.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button19.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button16.Font = New Font("Tahoma", 8, FontStyle.Regular)

            Order_frm.btn_PrintKit.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button7.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button8.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button9.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button11.Font = New Font("Tahoma", 9, FontStyle.Bold)

            Order_frm.btn_PrintKit.Location = New Point(3, 15)
            Order_frm.Button7.Location = New Point(3, 70)
            Order_frm.Button8.Location = New Point(4, 125)
            Order_frm.Button9.Location = New Point(5, 180)
            Order_frm.Button11.Location = New Point(6, 235)
            Order_frm.Button12.Location = New Point(6, 290)
            Order_frm.Button10.Location = New Point(6, 345)

            Order_frm.btn_PrintKit.Width = 79
            Order_frm.Button7.Width = 79
            Order_frm.Button8.Width = 79
            Order_frm.Button9.Width = 79
            Order_frm.Button11.Width = 79
            Order_frm.Button12.Width = 79
            Order_frm.Button10.Width = 79
            Order_frm.b_save.Width = 79

            Order_frm.btn_PrintKit.Height = 69
            Order_frm.Button7.Height = 69
            Order_frm.Button8.Height = 69
            Order_frm.Btn_HoldPage.Height = 63
            Order_frm.Button9.Height = 63
            Order_frm.Button11.Height = 63
            Order_frm.Button12.Height = 63
            ' Button10 and b_save are 53 px, Btn_HoldPage through Button12 are 63 px, and the
            ' first three are 69 px.
            Order_frm.Button10.Height = 53
            Order_frm.b_save.Height = 53

            Order_frm.btn_PrintKit.Image = My.Resources.pan_icon_46
            Order_frm.Button7.Image = My.Resources.Cash_register_48
            Order_frm.Button8.Image = My.Resources.Money_Coin48
            Order_frm.Button9.Image = My.Resources.bill38
            Order_frm.Button11.Image = My.Resources.user32

            ' These seven assignments to GroupBox7, Panel2, Button15 and Button1 match the 700/720
            ' layout value for value.
            Order_frm.GroupBox7.Height = 70
            Order_frm.GroupBox7.Width = 730
            Order_frm.Panel2.Height = 81

            Order_frm.Button15.Location = New Point(731, 3)
            Order_frm.Button15.Width = 80
            Order_frm.Button15.Height = 70
            Order_frm.Button1.Height = 70
        Else

            ' This branch catches every size not matched above. That includes 1280x900 and taller,
            ' 1366 or 1360 at any height other than 768, and every other width, such as 1024 or
            ' 1920.
            Order_frm.b_Gback.Width = 71
            Order_frm.b_Gback.Height = 50
            Order_frm.b_Gnext.Width = 71
            Order_frm.b_Gnext.Height = 50
            Order_frm.b_Gback.Location = New Point(3, 1)
            Order_frm.b_Gnext.Location = New Point(3, 53)

            Order_frm.GroupBox2.Width = 963
            Order_frm.GroupBox2.Height = 50
            Order_frm.l_oname.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oname.Location = New Point(8, 8)
            Order_frm.l_oname_eng.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oname_eng.Location = New Point(248, 8)
            Order_frm.l_oqty.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oqty.Location = New Point(32, 8)
            Order_frm.l_oprice.Font = New Font("Tahoma", 14, FontStyle.Bold)
            Order_frm.l_oprice.Location = New Point(33, 8)
            Order_frm.Label3.Font = New Font("Tahoma", 12, FontStyle.Bold)
            Order_frm.Label2.Font = New Font("Tahoma", 12, FontStyle.Bold)
            Order_frm.t_total.Font = New Font("Tahoma", 12, FontStyle.Bold)

            ' These are the same y positions as in the 1366/1360 and 700/720 layouts. The 61 px
            ' heights set below make each button run 5 to 6 px past the next one's top. Button2,
            ' for example, spans 8 to 69, while Button3 starts at 64.
            Order_frm.Button2.Location = New Point(1, 8)
            Order_frm.Button3.Location = New Point(1, 64)
            Order_frm.Button5.Location = New Point(1, 120)
            Order_frm.Button4.Location = New Point(1, 175)

            Order_frm.Button13.Location = New Point(1, 231)
            Order_frm.Button14.Location = New Point(1, 286)
            Order_frm.Button19.Location = New Point(1, 341)
            Order_frm.Button16.Location = New Point(1, 397)

            Order_frm.Button2.Image = My.Resources.plus43
            Order_frm.Button2.Width = 47
            Order_frm.Button3.Width = 47
            Order_frm.Button5.Width = 47
            Order_frm.Button4.Width = 47
            Order_frm.Button13.Width = 47
            Order_frm.Button14.Width = 47
            Order_frm.Button19.Width = 47
            Order_frm.Button16.Width = 47

            Order_frm.t_total.Width = 120
            Order_frm.Panel8.Width = 130

            Order_frm.t_total.Height = 36

            ' The 61 px height is the only value that separates this branch from the 1366/1360
            ' one, which uses 57 px.
            Order_frm.Button2.Height = 61
            Order_frm.Button3.Height = 61
            Order_frm.Button5.Height = 61
            Order_frm.Button4.Height = 61
            Order_frm.Button13.Height = 61
            Order_frm.Button14.Height = 61
            Order_frm.Button19.Height = 61
            Order_frm.Button16.Height = 61

            Order_frm.Button2.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button3.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button5.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button4.Font = New Font("Tahoma", 8, FontStyle.Regular)

            Order_frm.Button13.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button14.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button19.Font = New Font("Tahoma", 8, FontStyle.Regular)
            Order_frm.Button16.Font = New Font("Tahoma", 8, FontStyle.Regular)

            Order_frm.btn_PrintKit.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button7.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button8.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button9.Font = New Font("Tahoma", 9, FontStyle.Bold)
            Order_frm.Button11.Font = New Font("Tahoma", 9, FontStyle.Bold)

            Order_frm.btn_PrintKit.Location = New Point(3, 15)
            Order_frm.Button7.Location = New Point(3, 70)
            Order_frm.Button8.Location = New Point(4, 125)
            Order_frm.Button9.Location = New Point(5, 180)
            Order_frm.Button11.Location = New Point(6, 235)
            Order_frm.Button12.Location = New Point(6, 290)
            Order_frm.Button10.Location = New Point(6, 345)

            Order_frm.btn_PrintKit.Width = 79
            Order_frm.Button7.Width = 79
            Order_frm.Button8.Width = 79
            Order_frm.Button9.Width = 79
            Order_frm.Button11.Width = 79
            Order_frm.Button12.Width = 79
            Order_frm.Button10.Width = 79
            Order_frm.b_save.Width = 79

            ' These heights repeat the 1366/1360 tiers: 69 px for the first three buttons, 63 px
            ' for Btn_HoldPage through Button12, and 53 px for Button10 and b_save.
            Order_frm.btn_PrintKit.Height = 69
            Order_frm.Button7.Height = 69
            Order_frm.Button8.Height = 69
            Order_frm.Btn_HoldPage.Height = 63
            Order_frm.Button9.Height = 63
            Order_frm.Button11.Height = 63
            Order_frm.Button12.Height = 63
            Order_frm.Button10.Height = 53
            Order_frm.b_save.Height = 53

            Order_frm.btn_PrintKit.Image = My.Resources.pan_icon_46
            Order_frm.Button7.Image = My.Resources.Cash_register_48
            Order_frm.Button8.Image = My.Resources.Money_Coin48
            Order_frm.Button9.Image = My.Resources.bill38
            Order_frm.Button11.Image = My.Resources.user32

            ' GroupBox7, Panel2, Button15 and Button1 get the same values as in the 1366/1360 and
            ' 700/720 layouts.
            Order_frm.GroupBox7.Height = 70
            Order_frm.GroupBox7.Width = 730
            Order_frm.Panel2.Height = 81

            ' In every layout that positions Button15, its 80 px width at x 731 puts its right
            ' edge at 811.
            Order_frm.Button15.Location = New Point(731, 3)
            Order_frm.Button15.Width = 80
            Order_frm.Button15.Height = 70
            Order_frm.Button1.Height = 70

        End If


        ' Every path returns True, so the result cannot show whether a preset matched.
        Return True
    End Function

End Class
End Namespace
