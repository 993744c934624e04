Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This sets up the match screen from the Intro form and the vraw and hraw arrays. It fills in
    ''' the welcome text, team colours, starter and bench grids and substitution counts, zeroes the
    ''' statistics and makes the kick-off draw. Intro's grids must hold 11 starter rows and 6 bench
    ''' rows with at least three columns, or the copying throws. This form's grids need at least
    ''' five columns, because the styling indexes column 4.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' tempscore holds only the kick-off draw at the end of this method.
        Dim tempscore As Integer
        ' defensecalc is the first call in Load and runs ahead of every reset below. When it runs,
        ' zone, timer, shotaction, refstoppage and all fourteen tallies still hold whatever they
        ' held before this form loaded. None of the rows copied from the Intro form exists yet in
        ' this form's grids.
        defensecalc()
        ' zone starts at 4.5, a value with a fractional part. It is assigned after defensecalc, so
        ' that call cannot read this starting value unless it sets zone itself.
        zone = 4.5
        ' timer is set to 0 here and nothing later in this method changes it, so it is still 0
        ' when the kick-off draw at the end runs.
        timer = 0

        ' shotaction starts False and no later line in Load changes it.
        shotaction = False
        ' PKresultforbox gets a single space, not an empty string. Its length is therefore 1, and
        ' a comparison with "" does not match it.
        PKresultforbox = " "
        ' refstoppage starts at 1 and, like zone, timer and shotaction, is assigned only once in
        ' this method.
        refstoppage = 1

        ' With the default Option Compare Binary, comparing two strings with = is case-sensitive.
        ' So "North" and "north" count as different names and get no prefix. Under Option Compare
        ' Text they would match and be prefixed.
        If (Intro.visitorname.Text = Intro.homename.Text) Then
            ' The check compares the Intro label texts, not vraw(0) and hraw(0). Only the welcome
            ' line reads vraw(0) here. homename and visitorname show the Intro labels' text, so on
            ' screen they still read the same. The prefix is written into vraw itself, so anything
            ' that reads vraw(0) after this load also sees "(v)" in front.
            vraw(0) = "(v)" + vraw(0)
        End If

        ' Index 0 names the venue from hraw(5). Every other index, including -1 when nothing is
        ' chosen, uses the generic opening with no venue.
        If (Intro.ComboBox3.SelectedIndex = 0) Then
            ' A flag of exactly "1" in vraw(2) or hraw(2) adds "the" and that side's second name
            ' part from vraw(1) or hraw(1), and "0" leaves both out. Any other value sends the
            ' pair to the final Else, which drops the second part for both sides even when the
            ' other flag is "1". Example: vraw(2) = "2" with hraw(2) = "1" prints neither "the"
            ' nor hraw(1).
            If vraw(2) = "1" And hraw(2) = "1" Then
                ' Both flags are "1". Take hraw(5) = "Park", vraw(0) = "North", vraw(1) = "Town",
                ' hraw(0) = "South" and hraw(1) = "City". The label then reads "Welcome to Park
                ' for today's match between the North Town and the South City!" And evaluates both
                ' flag tests every time; neither test has side effects, so the outcome is the same
                ' as with AndAlso.
                pbp.Text = "Welcome to " + hraw(5) + " for today's match between the " + vraw(0) + " " + vraw(1) + " and the " + hraw(0) + " " + hraw(1) + "!"
            ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                ' The visitor flag is "0" and the home flag "1", so only the home side keeps "the"
                ' and its second part. With the example names this gives "Welcome to Park for
                ' today's match between North and the South City!"
                pbp.Text = "Welcome to " + hraw(5) + " for today's match between " + vraw(0) + " and the " + hraw(0) + " " + hraw(1) + "!"
            ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                ' This is the mirror case: the visitor side keeps "the" and vraw(1), and hraw(1)
                ' is not read. With the example names this gives "Welcome to Park for today's
                ' match between the North Town and South!"
                pbp.Text = "Welcome to " + hraw(5) + " for today's match between the " + vraw(0) + " " + vraw(1) + " and " + hraw(0) + "!"
            Else
                ' This branch takes both flags "0" as well as any empty or other flag text.
                ' Neither vraw(1) nor hraw(1) is read here, so either may be empty without leaving
                ' a stray space in the text.
                pbp.Text = "Welcome to " + hraw(5) + " for today's match between " + vraw(0) + " and " + hraw(0) + "!"
            End If
        Else
            ' These branches mirror the ones above without the venue. The first and third say
            ' "featuring" where the others say "between".
            If vraw(2) = "1" And hraw(2) = "1" Then
                ' This is the venue-less opening with both flags "1". The example names give
                ' "Welcome to the site of today's match, featuring the North Town and the South
                ' City!" hraw(5) is not read anywhere in this Else half.
                pbp.Text = "Welcome to the site of today's match, featuring the " + vraw(0) + " " + vraw(1) + " and the " + hraw(0) + " " + hraw(1) + "!"
            ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                ' Only the home side gets "the" and hraw(1). This sentence uses "between", so a
                ' change of wording here must also be made in the matching venue branch above.
                pbp.Text = "Welcome to the site of today's match between " + vraw(0) + " and the " + hraw(0) + " " + hraw(1) + "!"
            ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                ' Only the visitor side gets "the" and vraw(1), and the opening says "featuring".
                ' The home name stands alone, as in "Welcome to the site of today's match,
                ' featuring the North Town and South!"
                pbp.Text = "Welcome to the site of today's match, featuring the " + vraw(0) + " " + vraw(1) + " and " + hraw(0) + "!"
            Else
                ' This is the fallback with no venue and no second parts: "Welcome to the site of
                ' today's match between North and South!" When the names matched earlier, the
                ' prefix shows with no space after it, as in "between (v)North and North!"
                pbp.Text = "Welcome to the site of today's match between " + vraw(0) + " and " + hraw(0) + "!"
            End If
        End If
        ' Refresh asks the label to repaint at once with the new text instead of waiting for a
        ' later paint message. The text itself is already final at this point.
        pbp.Refresh()
        ' Color.FromArgb takes red, green and blue in that order. hraw(9) to hraw(11) give the
        ' text colour and hraw(6) to hraw(8) the background. The strings are converted to Integer
        ' implicitly, so each must hold a whole number from 0 to 255. A number out of range makes
        ' FromArgb throw, and non-numeric text fails the conversion. Example: "255", "0", "0"
        ' gives pure red.
        homename.ForeColor = Color.FromArgb(hraw(9), hraw(10), hraw(11))
        ' FromArgb with three arguments always gives a fully opaque colour, with alpha 255. Every
        ' control that later copies homename.BackColor is therefore opaque as well. Example: "0",
        ' "0", "128" gives a dark blue background.
        homename.BackColor = Color.FromArgb(hraw(6), hraw(7), hraw(8))
        ' The visitor label's text is set again from Intro.visitorname.Text further down, and that
        ' later value is the one showing when Load ends.
        visitorname.Text = vteamname
        ' Refresh repaints visitorname with vteamname. That text lasts only until the Intro
        ' visitor label's text replaces it further down in this method.
        visitorname.Refresh()
        ' homename takes the Intro label's text, not hraw(0), so the header can differ from the
        ' name in the welcome line. Unlike visitorname, homename is never reassigned later in
        ' Load, so this text and the hraw colours stay on it.
        homename.Text = Intro.homename.Text

        ' Label9 heads the home statistics and Label11 the visitor ones. Each takes its own side's
        ' text colour below.
        Label9.Text = "TEAM STATS"
        ' Label11 is given this same text again in the visitor block, so the later assignment
        ' leaves it unchanged.
        Label11.Text = "TEAM STATS"

        ' Label9 copies homename.ForeColor, the colour built from hraw(9) to hraw(11). Color is a
        ' structure, so the label holds its own copy and keeps it even if homename is recoloured
        ' later.
        Label9.ForeColor = homename.ForeColor
        ' Label9 is repainted straight away. Its BackColor is not set anywhere in this method.
        Label9.Refresh()

        ' The seven home statistic labels and Label8 take only the home text colour. Their
        ' backgrounds and their text are not set in this method, so those come from elsewhere.
        hshotssb.ForeColor = homename.ForeColor
        hsogsb.ForeColor = homename.ForeColor
        hsavessb.ForeColor = homename.ForeColor
        hcornerssb.ForeColor = homename.ForeColor
        hfoulssb.ForeColor = homename.ForeColor
        hyellowsb.ForeColor = homename.ForeColor
        hredsb.ForeColor = homename.ForeColor
        Label8.ForeColor = homename.ForeColor

        ' The layout matches the home colours: vraw(9) to vraw(11) give the text and vraw(6) to
        ' vraw(8) the background, each from 0 to 255.
        visitorname.ForeColor = Color.FromArgb(vraw(9), vraw(10), vraw(11))
        ' These three values go through the same implicit string-to-Integer conversion as the home
        ' colours. A failure here stops Load before any grid row has been added, so neither side's
        ' grids are filled.
        visitorname.BackColor = Color.FromArgb(vraw(6), vraw(7), vraw(8))


        ' Panel1 and Panel2 both take the hraw background. Nothing later in this method touches
        ' either panel, so they keep it.
        Panel2.BackColor = homename.BackColor
        Panel1.BackColor = homename.BackColor

        ' These two panels read visitorname before it is recoloured from the Intro form further
        ' down. They therefore show the background built from vraw(6), vraw(7) and vraw(8), not
        ' the Intro label's background.
        Panel3.BackColor = visitorname.BackColor
        Panel4.BackColor = visitorname.BackColor

        ' The row template has to be set before the Rows.Add calls below, because a row takes its
        ' height from the template only when it is added. With autosizing off and user resizing
        ' blocked, every row stays 14 pixels high.
        homestarters.AllowUserToResizeRows = False
        ' With AutoSizeRowsMode set to None, the grid does not grow or shrink rows to fit their
        ' content. Sizing to content would otherwise override the fixed template height.
        homestarters.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        ' The 14-pixel template applies only to rows added after this line. Rows already in the
        ' grid when it runs keep their own height.
        homestarters.RowTemplate.Height = 14

        ' The bench grid gets the same three settings in the same order, so its six rows come out
        ' 14 pixels high as well.
        homebench.AllowUserToResizeRows = False
        homebench.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        homebench.RowTemplate.Height = 14
        ' go GK,DEF,MID,FWD
        Dim rowtempo() As String


        ' Grid cells are indexed (column, row), so Intro.homestarters(1, 0) is column 1 of row 0.
        ' The keeper row always shows "GK" in column 0 instead of Intro's value. Its column 4 is
        ' left empty, while the ten outfield rows start at "0". Each array holds five entries, one
        ' for each column from 0 to 4.
        rowtempo = New String(4) {"GK", Intro.homestarters(1, 0).Value, Intro.homestarters(2, 0).Value, "", ""}
        ' Each Value read from Intro is an Object and is converted to String as it is placed in
        ' the array. An Intro cell holding Nothing gives Nothing, which the new cell shows blank.
        ' Because a String() converts to Object(), Rows.Add receives the five strings as five cell
        ' values, not as one array in one cell. Intro's column 0 of row 0 is never read.
        homestarters.Rows.Add(rowtempo)


        ' Rows are added in Intro's order, so row n here matches row n on Intro. Columns 0 to 2
        ' are copied, column 3 starts empty and column 4 starts at "0".
        rowtempo = New String(4) {Intro.homestarters(0, 1).Value, Intro.homestarters(1, 1).Value, Intro.homestarters(2, 1).Value, "", "0"}
        ' Row 1 is the first outfield row. Column 3 starts as an empty string and column 4 as "0".
        ' The styling block still gives both columns the team colours, even though Intro supplies
        ' neither value.
        homestarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homestarters(0, 2).Value, Intro.homestarters(1, 2).Value, Intro.homestarters(2, 2).Value, "", "0"}
        homestarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homestarters(0, 3).Value, Intro.homestarters(1, 3).Value, Intro.homestarters(2, 3).Value, "", "0"}
        homestarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homestarters(0, 4).Value, Intro.homestarters(1, 4).Value, Intro.homestarters(2, 4).Value, "", "0"}
        homestarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homestarters(0, 5).Value, Intro.homestarters(1, 5).Value, Intro.homestarters(2, 5).Value, "", "0"}
        ' Each row gets a fresh array because rowtempo is reassigned with New, not changed in
        ' place. The array passed to an earlier Rows.Add is never altered by a later line.
        homestarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homestarters(0, 6).Value, Intro.homestarters(1, 6).Value, Intro.homestarters(2, 6).Value, "", "0"}
        homestarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homestarters(0, 7).Value, Intro.homestarters(1, 7).Value, Intro.homestarters(2, 7).Value, "", "0"}
        homestarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homestarters(0, 8).Value, Intro.homestarters(1, 8).Value, Intro.homestarters(2, 8).Value, "", "0"}
        homestarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homestarters(0, 9).Value, Intro.homestarters(1, 9).Value, Intro.homestarters(2, 9).Value, "", "0"}
        homestarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homestarters(0, 10).Value, Intro.homestarters(1, 10).Value, Intro.homestarters(2, 10).Value, "", "0"}
        ' Row 10 is the last starter. After this call the grid holds the eleven rows the styling
        ' block indexes as 0 to 10. If an earlier copy threw, the grid would hold only the rows
        ' added before it.
        homestarters.Rows.Add(rowtempo)

        ' The six bench rows copy Intro.homebench rows 0 to 5 the same way. The sixth row, index
        ' 5, gets an empty column 4 like the keeper row, while the other five start at "0".
        rowtempo = New String(4) {Intro.homebench(0, 0).Value, Intro.homebench(1, 0).Value, Intro.homebench(2, 0).Value, "", "0"}
        ' Bench row 0 comes from Intro.homebench row 0. The bench rows use the same five-value
        ' shape as the starters, with column 3 empty.
        homebench.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homebench(0, 1).Value, Intro.homebench(1, 1).Value, Intro.homebench(2, 1).Value, "", "0"}
        homebench.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homebench(0, 2).Value, Intro.homebench(1, 2).Value, Intro.homebench(2, 2).Value, "", "0"}
        homebench.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homebench(0, 3).Value, Intro.homebench(1, 3).Value, Intro.homebench(2, 3).Value, "", "0"}
        homebench.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homebench(0, 4).Value, Intro.homebench(1, 4).Value, Intro.homebench(2, 4).Value, "", "0"}
        homebench.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.homebench(0, 5).Value, Intro.homebench(1, 5).Value, Intro.homebench(2, 5).Value, "", ""}
        ' With this row the bench holds six rows, indices 0 to 5. Both the bench styling and the
        ' six strike-through checks further down index all six rows.
        homebench.Rows.Add(rowtempo)
        ' Cell styles are set one cell at a time, and the grid indexer takes (column, row). So
        ' homestarters(4, 10) is column 4 of the eleventh row. Between here and the selection
        ' block, all 55 cells (columns 0 to 4 by rows 0 to 10) are covered. This must come after
        ' the Rows.Add calls, because indexing a row that has not been added yet throws. A row
        ' added later gets none of these per-cell colours.
        homestarters(0, 0).Style.BackColor = homename.BackColor
        homestarters(0, 0).Style.ForeColor = homename.ForeColor
        homestarters(0, 1).Style.BackColor = homename.BackColor
        homestarters(0, 1).Style.ForeColor = homename.ForeColor
        homestarters(0, 2).Style.BackColor = homename.BackColor
        homestarters(0, 2).Style.ForeColor = homename.ForeColor
        homestarters(1, 0).Style.BackColor = homename.BackColor
        homestarters(1, 0).Style.ForeColor = homename.ForeColor
        homestarters(1, 1).Style.BackColor = homename.BackColor
        homestarters(1, 1).Style.ForeColor = homename.ForeColor
        homestarters(1, 2).Style.BackColor = homename.BackColor
        homestarters(1, 2).Style.ForeColor = homename.ForeColor
        homestarters(2, 0).Style.BackColor = homename.BackColor
        homestarters(2, 0).Style.ForeColor = homename.ForeColor
        homestarters(2, 1).Style.BackColor = homename.BackColor
        homestarters(2, 1).Style.ForeColor = homename.ForeColor
        homestarters(2, 2).Style.BackColor = homename.BackColor
        homestarters(2, 2).Style.ForeColor = homename.ForeColor

        ' From here, columns 0 to 2 of rows 3 to 10 are coloured row by row, whereas rows 0 to 2
        ' above went column by column. The order has no effect, because each assignment touches a
        ' single cell.
        homestarters(0, 3).Style.BackColor = homename.BackColor
        homestarters(0, 3).Style.ForeColor = homename.ForeColor
        homestarters(1, 3).Style.BackColor = homename.BackColor
        homestarters(1, 3).Style.ForeColor = homename.ForeColor
        homestarters(2, 3).Style.BackColor = homename.BackColor
        homestarters(2, 3).Style.ForeColor = homename.ForeColor
        homestarters(0, 4).Style.BackColor = homename.BackColor
        homestarters(0, 4).Style.ForeColor = homename.ForeColor
        homestarters(1, 4).Style.BackColor = homename.BackColor
        homestarters(1, 4).Style.ForeColor = homename.ForeColor
        homestarters(2, 4).Style.BackColor = homename.BackColor
        homestarters(2, 4).Style.ForeColor = homename.ForeColor
        ' Rows 5 to 10 repeat the pattern, with three BackColor and three ForeColor lines per row.
        ' Columns 3 and 4 of every row are handled in the block that follows row 10.
        homestarters(0, 5).Style.BackColor = homename.BackColor
        homestarters(0, 5).Style.ForeColor = homename.ForeColor
        homestarters(1, 5).Style.BackColor = homename.BackColor
        homestarters(1, 5).Style.ForeColor = homename.ForeColor
        homestarters(2, 5).Style.BackColor = homename.BackColor
        homestarters(2, 5).Style.ForeColor = homename.ForeColor
        homestarters(0, 6).Style.BackColor = homename.BackColor
        homestarters(0, 6).Style.ForeColor = homename.ForeColor
        homestarters(1, 6).Style.BackColor = homename.BackColor
        homestarters(1, 6).Style.ForeColor = homename.ForeColor
        homestarters(2, 6).Style.BackColor = homename.BackColor
        homestarters(2, 6).Style.ForeColor = homename.ForeColor
        homestarters(0, 7).Style.BackColor = homename.BackColor
        homestarters(0, 7).Style.ForeColor = homename.ForeColor
        homestarters(1, 7).Style.BackColor = homename.BackColor
        homestarters(1, 7).Style.ForeColor = homename.ForeColor
        homestarters(2, 7).Style.BackColor = homename.BackColor
        homestarters(2, 7).Style.ForeColor = homename.ForeColor
        homestarters(0, 8).Style.BackColor = homename.BackColor
        homestarters(0, 8).Style.ForeColor = homename.ForeColor
        homestarters(1, 8).Style.BackColor = homename.BackColor
        homestarters(1, 8).Style.ForeColor = homename.ForeColor
        homestarters(2, 8).Style.BackColor = homename.BackColor
        homestarters(2, 8).Style.ForeColor = homename.ForeColor
        homestarters(0, 9).Style.BackColor = homename.BackColor
        homestarters(0, 9).Style.ForeColor = homename.ForeColor
        homestarters(1, 9).Style.BackColor = homename.BackColor
        homestarters(1, 9).Style.ForeColor = homename.ForeColor
        homestarters(2, 9).Style.BackColor = homename.BackColor
        homestarters(2, 9).Style.ForeColor = homename.ForeColor
        homestarters(0, 10).Style.BackColor = homename.BackColor
        homestarters(0, 10).Style.ForeColor = homename.ForeColor
        homestarters(1, 10).Style.BackColor = homename.BackColor
        homestarters(1, 10).Style.ForeColor = homename.ForeColor
        homestarters(2, 10).Style.BackColor = homename.BackColor
        homestarters(2, 10).Style.ForeColor = homename.ForeColor
        ' Columns 3 and 4 are coloured from row 10 back down to row 0. These are the columns that
        ' start as "" and "0". Without these lines they would keep the grid's default colours
        ' instead of the team colours.
        homestarters(4, 10).Style.BackColor = homename.BackColor
        homestarters(4, 10).Style.ForeColor = homename.ForeColor
        homestarters(3, 10).Style.BackColor = homename.BackColor
        homestarters(3, 10).Style.ForeColor = homename.ForeColor
        homestarters(4, 9).Style.BackColor = homename.BackColor
        homestarters(4, 9).Style.ForeColor = homename.ForeColor
        homestarters(3, 9).Style.BackColor = homename.BackColor
        homestarters(3, 9).Style.ForeColor = homename.ForeColor
        homestarters(4, 8).Style.BackColor = homename.BackColor
        homestarters(4, 8).Style.ForeColor = homename.ForeColor
        homestarters(3, 8).Style.BackColor = homename.BackColor
        homestarters(3, 8).Style.ForeColor = homename.ForeColor
        homestarters(4, 7).Style.BackColor = homename.BackColor
        homestarters(4, 7).Style.ForeColor = homename.ForeColor
        homestarters(3, 7).Style.BackColor = homename.BackColor
        homestarters(3, 7).Style.ForeColor = homename.ForeColor
        homestarters(4, 6).Style.BackColor = homename.BackColor
        homestarters(4, 6).Style.ForeColor = homename.ForeColor
        homestarters(3, 6).Style.BackColor = homename.BackColor
        homestarters(3, 6).Style.ForeColor = homename.ForeColor
        homestarters(4, 5).Style.BackColor = homename.BackColor
        homestarters(4, 5).Style.ForeColor = homename.ForeColor
        homestarters(3, 5).Style.BackColor = homename.BackColor
        homestarters(3, 5).Style.ForeColor = homename.ForeColor
        homestarters(4, 4).Style.BackColor = homename.BackColor
        homestarters(4, 4).Style.ForeColor = homename.ForeColor
        homestarters(3, 4).Style.BackColor = homename.BackColor
        homestarters(3, 4).Style.ForeColor = homename.ForeColor
        homestarters(4, 3).Style.BackColor = homename.BackColor
        homestarters(4, 3).Style.ForeColor = homename.ForeColor
        homestarters(3, 3).Style.BackColor = homename.BackColor
        homestarters(3, 3).Style.ForeColor = homename.ForeColor
        homestarters(4, 2).Style.BackColor = homename.BackColor
        homestarters(4, 2).Style.ForeColor = homename.ForeColor
        homestarters(3, 2).Style.BackColor = homename.BackColor
        homestarters(3, 2).Style.ForeColor = homename.ForeColor
        homestarters(4, 1).Style.BackColor = homename.BackColor
        homestarters(4, 1).Style.ForeColor = homename.ForeColor
        homestarters(3, 1).Style.BackColor = homename.BackColor
        homestarters(3, 1).Style.ForeColor = homename.ForeColor
        ' Row 0's columns 3 and 4 are styled as well, even though the keeper row left column 4
        ' empty. The whole keeper row therefore shows in the team colours.
        homestarters(4, 0).Style.BackColor = homename.BackColor
        homestarters(4, 0).Style.ForeColor = homename.ForeColor
        homestarters(3, 0).Style.BackColor = homename.BackColor
        homestarters(3, 0).Style.ForeColor = homename.ForeColor

        ' Selection colours are the team colours swapped, so a selected cell shows the text colour
        ' as its background and the background colour as its text.
        homestarters(0, 0).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 0).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 0).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 0).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 0).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 0).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 1).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 1).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 1).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 1).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 1).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 1).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 2).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 2).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 2).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 2).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 2).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 2).Style.SelectionForeColor = homename.BackColor

        ' Like the plain colours, the selection colours are set on single cells. A row added to
        ' this grid after Load would fall back to the grid's default selection colours.
        homestarters(0, 3).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 3).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 3).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 3).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 3).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 3).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 4).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 4).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 4).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 4).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 4).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 4).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 5).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 5).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 5).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 5).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 5).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 5).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 6).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 6).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 6).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 6).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 6).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 6).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 7).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 7).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 7).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 7).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 7).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 7).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 8).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 8).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 8).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 8).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 8).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 8).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 9).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 9).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 9).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 9).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 9).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 9).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 10).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 10).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 10).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 10).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 10).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 10).Style.SelectionForeColor = homename.BackColor
        ' Columns 3 and 4 take their selection colours from row 10 back to row 0, which finishes
        ' the selection styling for all 55 starter cells.
        homestarters(3, 10).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 10).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 10).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 10).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 9).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 9).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 9).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 9).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 8).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 8).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 8).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 8).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 7).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 7).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 7).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 7).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 6).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 6).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 6).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 6).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 5).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 5).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 5).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 5).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 4).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 4).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 4).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 4).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 3).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 3).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 3).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 3).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 2).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 2).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 2).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 2).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 1).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 1).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 1).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 1).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 0).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 0).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 0).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 0).Style.SelectionForeColor = homename.BackColor


        ' The bench gets the same per-cell styling: 30 cells, columns 0 to 4 by rows 0 to 5. All
        ' six bench rows must exist first.
        homebench(0, 0).Style.BackColor = homename.BackColor
        homebench(0, 0).Style.ForeColor = homename.ForeColor
        homebench(0, 1).Style.BackColor = homename.BackColor
        homebench(0, 1).Style.ForeColor = homename.ForeColor
        homebench(0, 2).Style.BackColor = homename.BackColor
        homebench(0, 2).Style.ForeColor = homename.ForeColor
        homebench(1, 0).Style.BackColor = homename.BackColor
        homebench(1, 0).Style.ForeColor = homename.ForeColor
        homebench(1, 1).Style.BackColor = homename.BackColor
        homebench(1, 1).Style.ForeColor = homename.ForeColor
        homebench(1, 2).Style.BackColor = homename.BackColor
        homebench(1, 2).Style.ForeColor = homename.ForeColor
        homebench(2, 0).Style.BackColor = homename.BackColor
        homebench(2, 0).Style.ForeColor = homename.ForeColor
        homebench(2, 1).Style.BackColor = homename.BackColor
        homebench(2, 1).Style.ForeColor = homename.ForeColor
        homebench(2, 2).Style.BackColor = homename.BackColor
        homebench(2, 2).Style.ForeColor = homename.ForeColor
        homebench(0, 3).Style.BackColor = homename.BackColor
        homebench(0, 3).Style.ForeColor = homename.ForeColor
        homebench(1, 3).Style.BackColor = homename.BackColor
        homebench(1, 3).Style.ForeColor = homename.ForeColor
        homebench(2, 3).Style.BackColor = homename.BackColor
        homebench(2, 3).Style.ForeColor = homename.ForeColor
        homebench(0, 4).Style.BackColor = homename.BackColor
        homebench(0, 4).Style.ForeColor = homename.ForeColor
        homebench(1, 4).Style.BackColor = homename.BackColor
        homebench(1, 4).Style.ForeColor = homename.ForeColor
        homebench(2, 4).Style.BackColor = homename.BackColor
        homebench(2, 4).Style.ForeColor = homename.ForeColor
        homebench(0, 5).Style.BackColor = homename.BackColor
        homebench(0, 5).Style.ForeColor = homename.ForeColor
        homebench(1, 5).Style.BackColor = homename.BackColor
        homebench(1, 5).Style.ForeColor = homename.ForeColor
        homebench(2, 5).Style.BackColor = homename.BackColor
        homebench(2, 5).Style.ForeColor = homename.ForeColor
        ' From here, columns 3 and 4 set ForeColor before BackColor. The two properties are
        ' independent, so the order within each pair makes no difference.
        homebench(3, 5).Style.ForeColor = homename.ForeColor
        homebench(3, 5).Style.BackColor = homename.BackColor
        homebench(4, 5).Style.ForeColor = homename.ForeColor
        homebench(4, 5).Style.BackColor = homename.BackColor
        homebench(3, 4).Style.ForeColor = homename.ForeColor
        homebench(3, 4).Style.BackColor = homename.BackColor
        homebench(4, 4).Style.ForeColor = homename.ForeColor
        homebench(4, 4).Style.BackColor = homename.BackColor
        homebench(3, 3).Style.ForeColor = homename.ForeColor
        homebench(3, 3).Style.BackColor = homename.BackColor
        homebench(4, 3).Style.ForeColor = homename.ForeColor
        homebench(4, 3).Style.BackColor = homename.BackColor
        homebench(3, 2).Style.ForeColor = homename.ForeColor
        homebench(3, 2).Style.BackColor = homename.BackColor
        homebench(4, 2).Style.ForeColor = homename.ForeColor
        homebench(4, 2).Style.BackColor = homename.BackColor
        homebench(3, 1).Style.ForeColor = homename.ForeColor
        homebench(3, 1).Style.BackColor = homename.BackColor
        homebench(4, 1).Style.ForeColor = homename.ForeColor
        homebench(4, 1).Style.BackColor = homename.BackColor
        homebench(3, 0).Style.ForeColor = homename.ForeColor
        homebench(3, 0).Style.BackColor = homename.BackColor
        homebench(4, 0).Style.ForeColor = homename.ForeColor
        homebench(4, 0).Style.BackColor = homename.BackColor

        ' Selected bench cells get the swapped team colours, as on the starters grid.
        homebench(0, 0).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 0).Style.SelectionForeColor = homename.BackColor
        homebench(0, 1).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 1).Style.SelectionForeColor = homename.BackColor
        homebench(0, 2).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 2).Style.SelectionForeColor = homename.BackColor
        homebench(1, 0).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 0).Style.SelectionForeColor = homename.BackColor
        homebench(1, 1).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 1).Style.SelectionForeColor = homename.BackColor
        homebench(1, 2).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 2).Style.SelectionForeColor = homename.BackColor
        homebench(2, 0).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 0).Style.SelectionForeColor = homename.BackColor
        homebench(2, 1).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 1).Style.SelectionForeColor = homename.BackColor
        homebench(2, 2).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 2).Style.SelectionForeColor = homename.BackColor
        homebench(0, 3).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 3).Style.SelectionForeColor = homename.BackColor
        homebench(1, 3).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 3).Style.SelectionForeColor = homename.BackColor
        homebench(2, 3).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 3).Style.SelectionForeColor = homename.BackColor
        homebench(0, 4).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 4).Style.SelectionForeColor = homename.BackColor
        homebench(1, 4).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 4).Style.SelectionForeColor = homename.BackColor
        homebench(2, 4).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 4).Style.SelectionForeColor = homename.BackColor
        homebench(0, 5).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 5).Style.SelectionForeColor = homename.BackColor
        homebench(1, 5).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 5).Style.SelectionForeColor = homename.BackColor
        homebench(2, 5).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 5).Style.SelectionForeColor = homename.BackColor
        ' As on the plain colours, the selection pairs for columns 3 and 4 set the foreground
        ' first. Reversing the order within a pair would change nothing.
        homebench(3, 5).Style.SelectionForeColor = homename.BackColor
        homebench(3, 5).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 5).Style.SelectionForeColor = homename.BackColor
        homebench(4, 5).Style.SelectionBackColor = homename.ForeColor
        homebench(3, 4).Style.SelectionForeColor = homename.BackColor
        homebench(3, 4).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 4).Style.SelectionForeColor = homename.BackColor
        homebench(4, 4).Style.SelectionBackColor = homename.ForeColor
        homebench(3, 3).Style.SelectionForeColor = homename.BackColor
        homebench(3, 3).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 3).Style.SelectionForeColor = homename.BackColor
        homebench(4, 3).Style.SelectionBackColor = homename.ForeColor
        homebench(3, 2).Style.SelectionForeColor = homename.BackColor
        homebench(3, 2).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 2).Style.SelectionForeColor = homename.BackColor
        homebench(4, 2).Style.SelectionBackColor = homename.ForeColor
        homebench(3, 1).Style.SelectionForeColor = homename.BackColor
        homebench(3, 1).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 1).Style.SelectionForeColor = homename.BackColor
        homebench(4, 1).Style.SelectionBackColor = homename.ForeColor
        homebench(3, 0).Style.SelectionForeColor = homename.BackColor
        homebench(3, 0).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 0).Style.SelectionForeColor = homename.BackColor
        homebench(4, 0).Style.SelectionBackColor = homename.ForeColor


        ' Clearing the selection means no cell starts out in the swapped selection colours.
        homebench.ClearSelection()
        homestarters.ClearSelection()

        ' checkstring and checkneeded are shared by all twelve bench checks, six home and six
        ' visitor. Each check overwrites both before it tests, so nothing carries over from one
        ' check to the next.
        Dim checkstring As String
        Dim checkneeded As String

        ' A leading "-" in a bench player's column 1 strikes through that one cell; column 1 of
        ' the starters is never checked. Left gives "" for an empty bench slot, which is left as
        ' it is.
        checkneeded = Microsoft.VisualBasic.Left(homebench(1, 0).Value, 1)
        ' checkneeded already holds at most one character. Taking its first character again leaves
        ' it unchanged, so checkstring equals checkneeded here.
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        ' Only a hyphen in the very first position counts. A value such as " -Name", with a space
        ' first, gives " ", and the cell keeps its normal font.
        If checkstring = "-" Then
            ' Microsoft Sans Serif at 8.25 points matches the stock Windows Forms default font, so
            ' a struck cell differs only by the line through it.
            homebench(1, 0).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        ' From this row on, the whole Value is stored first and Left is applied once. The outcome
        ' equals the row 0 form. An empty slot converts to Nothing, for which Left returns "".
        checkneeded = homebench(1, 1).Value
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            ' Bench row 1, column 1, is struck through under the same single-character rule.
            homebench(1, 1).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        checkneeded = homebench(1, 2).Value
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            homebench(1, 2).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        checkneeded = homebench(1, 3).Value
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            homebench(1, 3).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        checkneeded = homebench(1, 4).Value
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            homebench(1, 4).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        ' Row 5 is the last home bench row checked. Column 1 of the starters grid is never tested,
        ' so a starter whose name begins with "-" keeps the normal font.
        checkneeded = homebench(1, 5).Value
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            homebench(1, 5).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        ' This repaints the bench so the struck-through fonts show at once.
        homebench.Refresh()

        ' The substitutions label uses the team colours swapped, the same pair a selected cell
        ' shows.
        hsubstitutes.ForeColor = homename.BackColor
        ' This label reads homename after all the hraw colouring. It therefore shows the hraw text
        ' colour as its background and the hraw background as its text.
        hsubstitutes.BackColor = homename.ForeColor

        ' This maps the Intro.subs choice to the count shown: index 0 gives 1, 1 gives 2, 2 gives
        ' 3, 3 gives 6 and 4 gives 0. Every other index, including -1 when nothing is chosen,
        ' shows unlimited. Only the label text is set here. The visitor block below repeats the
        ' same mapping, so the two must change together.
        If Intro.subs.SelectedIndex = 2 Then
            ' Index 2 is tested first, but the branches exclude one another, so the order of the
            ' tests does not change which text is shown.
            hsubstitutes.Text = "Substitutions remaining: 3"
        ElseIf Intro.subs.SelectedIndex = 0 Then
            hsubstitutes.Text = "Substitutions remaining: 1"
        ElseIf Intro.subs.SelectedIndex = 1 Then
            hsubstitutes.Text = "Substitutions remaining: 2"
        ElseIf Intro.subs.SelectedIndex = 3 Then
            ' Index 3 gives 6, not 4, so the count shown does not follow the index order.
            hsubstitutes.Text = "Substitutions remaining: 6"
        ElseIf Intro.subs.SelectedIndex = 4 Then
            ' Index 4 gives a count of 0, written as a number rather than as the unlimited text.
            hsubstitutes.Text = "Substitutions remaining: 0"
        Else
            ' Index 5 and above, and -1, all land here. Only the label text changes; this method
            ' sets no numeric substitution counter.
            hsubstitutes.Text = "Unlimited Substitutions"
        End If

        ' These three lines replace the visitor label's colours and text with those of the Intro
        ' form's visitor label. Panel3 and Panel4 read visitorname.BackColor earlier, when it was
        ' built from vraw(6) to vraw(8), so they keep that colour. Label11, the visitor statistic
        ' labels, vsubstitutes and both visitor grids below all read the values set here. Moving
        ' this block changes which colour each of those parts gets.
        visitorname.BackColor = Intro.visitorname.BackColor
        ' Color is a structure, so visitorname receives copies of the Intro label's colours. A
        ' later change on the Intro form does not reach this form.
        visitorname.ForeColor = Intro.visitorname.ForeColor
        ' This text replaces vteamname for good. When the team names matched, it is the Intro
        ' label's own text, not vraw(0) with its "(v)" prefix.
        visitorname.Text = Intro.visitorname.Text

        ' Label11 was set to this same text earlier, so this assignment leaves it unchanged.
        Label11.Text = "TEAM STATS"
        ' Label11 takes the visitor text colour as it is now, from the Intro label. Panel3 and
        ' Panel4, by contrast, kept the vraw background.
        Label11.ForeColor = visitorname.ForeColor
        Label11.Refresh()

        ' The seven visitor statistic labels and Label12 take only the visitor text colour, just
        ' as the home labels and Label8 did. Their backgrounds are not set in this method.
        vshotssb.ForeColor = visitorname.ForeColor
        vsogsb.ForeColor = visitorname.ForeColor
        vsavessb.ForeColor = visitorname.ForeColor
        vcornerssb.ForeColor = visitorname.ForeColor
        vfoulssb.ForeColor = visitorname.ForeColor
        vyellowsb.ForeColor = visitorname.ForeColor
        vredsb.ForeColor = visitorname.ForeColor
        Label12.ForeColor = visitorname.ForeColor


        ' The visitor grids get the same fixed 14-pixel rows, set before any visitor rows are
        ' added so the template applies to them.
        Visitorstarters.AllowUserToResizeRows = False
        Visitorstarters.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        Visitorstarters.RowTemplate.Height = 14

        Visitorbench.AllowUserToResizeRows = False
        Visitorbench.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        Visitorbench.RowTemplate.Height = 14
        ' go GK,DEF,MID,FWD


        rowtempo = New String(4) {"GK", Intro.visitorstarters(1, 0).Value, Intro.visitorstarters(2, 0).Value, "", ""}
        ' This adds the visitor keeper row built just above: "GK" in column 0 in place of Intro's
        ' value, and an empty column 4, as on the home side.
        Visitorstarters.Rows.Add(rowtempo)

        ' Visitor row 1, the first outfield row, copies Intro columns 0 to 2 and starts column 4
        ' at "0", in the same way as home row 1.
        rowtempo = New String(4) {Intro.visitorstarters(0, 1).Value, Intro.visitorstarters(1, 1).Value, Intro.visitorstarters(2, 1).Value, "", "0"}
        Visitorstarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorstarters(0, 2).Value, Intro.visitorstarters(1, 2).Value, Intro.visitorstarters(2, 2).Value, "", "0"}
        Visitorstarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorstarters(0, 3).Value, Intro.visitorstarters(1, 3).Value, Intro.visitorstarters(2, 3).Value, "", "0"}
        Visitorstarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorstarters(0, 4).Value, Intro.visitorstarters(1, 4).Value, Intro.visitorstarters(2, 4).Value, "", "0"}
        Visitorstarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorstarters(0, 5).Value, Intro.visitorstarters(1, 5).Value, Intro.visitorstarters(2, 5).Value, "", "0"}
        Visitorstarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorstarters(0, 6).Value, Intro.visitorstarters(1, 6).Value, Intro.visitorstarters(2, 6).Value, "", "0"}
        Visitorstarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorstarters(0, 7).Value, Intro.visitorstarters(1, 7).Value, Intro.visitorstarters(2, 7).Value, "", "0"}
        Visitorstarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorstarters(0, 8).Value, Intro.visitorstarters(1, 8).Value, Intro.visitorstarters(2, 8).Value, "", "0"}
        Visitorstarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorstarters(0, 9).Value, Intro.visitorstarters(1, 9).Value, Intro.visitorstarters(2, 9).Value, "", "0"}
        Visitorstarters.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorstarters(0, 10).Value, Intro.visitorstarters(1, 10).Value, Intro.visitorstarters(2, 10).Value, "", "0"}
        ' Row 10 completes the eleven visitor starter rows that the styling block indexes from 0
        ' to 10.
        Visitorstarters.Rows.Add(rowtempo)

        ' The visitor bench rows copy Intro.visitorbench rows 0 to 5. Row 5 again gets an empty
        ' column 4 while the others start at "0".
        rowtempo = New String(4) {Intro.visitorbench(0, 0).Value, Intro.visitorbench(1, 0).Value, Intro.visitorbench(2, 0).Value, "", "0"}
        ' Visitor bench row 0 copies Intro.visitorbench row 0. The Intro visitor bench must have
        ' at least six rows with three columns, just as the home bench must.
        Visitorbench.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorbench(0, 1).Value, Intro.visitorbench(1, 1).Value, Intro.visitorbench(2, 1).Value, "", "0"}
        Visitorbench.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorbench(0, 2).Value, Intro.visitorbench(1, 2).Value, Intro.visitorbench(2, 2).Value, "", "0"}
        Visitorbench.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorbench(0, 3).Value, Intro.visitorbench(1, 3).Value, Intro.visitorbench(2, 3).Value, "", "0"}
        Visitorbench.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorbench(0, 4).Value, Intro.visitorbench(1, 4).Value, Intro.visitorbench(2, 4).Value, "", "0"}
        Visitorbench.Rows.Add(rowtempo)

        rowtempo = New String(4) {Intro.visitorbench(0, 5).Value, Intro.visitorbench(1, 5).Value, Intro.visitorbench(2, 5).Value, "", ""}
        Visitorbench.Rows.Add(rowtempo)
        ' All 55 visitor starter cells take the colours now on visitorname, which came from the
        ' Intro form's visitor label rather than from vraw.
        Visitorstarters(0, 0).Style.BackColor = visitorname.BackColor
        ' Each assignment gives this one cell its own style, so these colours override any set on
        ' the visitor grid or its columns.
        Visitorstarters(0, 0).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 1).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 1).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 2).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 2).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 0).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 0).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 1).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 1).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 2).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 2).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 0).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 0).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 1).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 1).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 2).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 2).Style.ForeColor = visitorname.ForeColor

        ' Columns 0 to 2 of rows 3 to 10 follow row by row, after the three-by-three block for
        ' rows 0 to 2 above.
        Visitorstarters(0, 3).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 3).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 3).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 3).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 3).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 3).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 4).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 4).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 4).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 4).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 4).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 4).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 5).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 5).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 5).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 5).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 5).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 5).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 6).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 6).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 6).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 6).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 6).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 6).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 7).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 7).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 7).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 7).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 7).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 7).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 8).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 8).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 8).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 8).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 8).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 8).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 9).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 9).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 9).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 9).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 9).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 9).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 10).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 10).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 10).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 10).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 10).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 10).Style.ForeColor = visitorname.ForeColor
        ' Columns 3 and 4 of each visitor row, the ones that start as "" and "0", are coloured
        ' from row 10 back to row 0.
        Visitorstarters(4, 10).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 10).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 10).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 10).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 9).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 9).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 9).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 9).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 8).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 8).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 8).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 8).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 7).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 7).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 7).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 7).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 6).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 6).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 6).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 6).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 5).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 5).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 5).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 5).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 4).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 4).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 4).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 4).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 3).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 3).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 3).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 3).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 2).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 2).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 2).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 2).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 1).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 1).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 1).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 1).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 0).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 0).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 0).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 0).Style.ForeColor = visitorname.ForeColor

        ' Selected visitor starter cells get the swapped visitor colours, matching the home grids.
        Visitorstarters(0, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 2).Style.SelectionForeColor = visitorname.BackColor

        ' Rows 3 to 10 of the first three columns get their selection colours next. Each cell
        ' still needs its own pair of assignments.
        Visitorstarters(0, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 6).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 6).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 6).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 6).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 6).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 6).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 7).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 7).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 7).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 7).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 7).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 7).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 8).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 8).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 8).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 8).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 8).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 8).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 9).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 9).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 9).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 9).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 9).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 9).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 10).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 10).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 10).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 10).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 10).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 10).Style.SelectionForeColor = visitorname.BackColor
        ' The selection colours for columns 3 and 4, from row 10 back to row 0, finish all 55
        ' visitor starter cells.
        Visitorstarters(3, 10).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 10).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 10).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 10).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 9).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 9).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 9).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 9).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 8).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 8).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 8).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 8).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 7).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 7).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 7).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 7).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 6).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 6).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 6).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 6).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 0).Style.SelectionForeColor = visitorname.BackColor

        ' The 30 visitor bench cells take the Intro visitor label colours the same way, which
        ' needs all six bench rows already added.
        Visitorbench(0, 0).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 0).Style.ForeColor = visitorname.ForeColor
        Visitorbench(0, 1).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 1).Style.ForeColor = visitorname.ForeColor
        Visitorbench(0, 2).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 2).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 0).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 0).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 1).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 1).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 2).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 2).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 0).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 0).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 1).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 1).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 2).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 2).Style.ForeColor = visitorname.ForeColor

        ' Rows 3 to 5 of the bench's first three columns follow. Columns 3 and 4 are then coloured
        ' from row 5 back to row 0.
        Visitorbench(0, 3).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 3).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 3).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 3).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 3).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 3).Style.ForeColor = visitorname.ForeColor
        Visitorbench(0, 4).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 4).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 4).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 4).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 4).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 4).Style.ForeColor = visitorname.ForeColor
        Visitorbench(0, 5).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 5).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 5).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 5).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 5).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 5).Style.ForeColor = visitorname.ForeColor
        ' Columns 3 and 4 set ForeColor before BackColor, as on the home bench. The two properties
        ' are independent, so the order has no effect.
        Visitorbench(3, 5).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 5).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 5).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 5).Style.BackColor = visitorname.BackColor
        Visitorbench(3, 4).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 4).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 4).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 4).Style.BackColor = visitorname.BackColor
        Visitorbench(3, 3).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 3).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 3).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 3).Style.BackColor = visitorname.BackColor
        Visitorbench(3, 2).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 2).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 2).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 2).Style.BackColor = visitorname.BackColor
        Visitorbench(3, 1).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 1).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 1).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 1).Style.BackColor = visitorname.BackColor
        Visitorbench(3, 0).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 0).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 0).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 0).Style.BackColor = visitorname.BackColor

        ' Selected visitor bench cells get the swapped Intro visitor colours. This matches the
        ' home bench, which takes its swapped pair from homename instead.
        Visitorbench(0, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(0, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(0, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 2).Style.SelectionForeColor = visitorname.BackColor

        Visitorbench(0, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(0, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(0, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 5).Style.SelectionForeColor = visitorname.BackColor
        ' Columns 3 and 4 get their bench selection colours from row 5 back to row 0, with the
        ' foreground first in each pair. The order within a pair makes no difference.
        Visitorbench(3, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(3, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(3, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(3, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(3, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(3, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 0).Style.SelectionBackColor = visitorname.ForeColor


        ' As with the home grids, no visitor cell starts out selected.
        Visitorbench.ClearSelection()
        ' The visitor grids are cleared bench first and then starters, the same order used for the
        ' home grids.
        Visitorstarters.ClearSelection()

        ' The rule is the same as for the home bench: a leading "-" in column 1 strikes that cell
        ' through, and an empty slot is left as it is.
        checkneeded = Microsoft.VisualBasic.Left(Visitorbench(1, 0).Value, 1)
        ' As on the home bench, this second Left changes nothing, because checkneeded already
        ' holds at most one character.
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            ' A struck visitor cell keeps the Intro visitor colours set above; only its font
            ' changes.
            Visitorbench(1, 0).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        ' From row 1 on, the full Value is stored and then cut to one character. The result
        ' matches the row 0 form, and an empty slot gives "".
        checkneeded = Visitorbench(1, 1).Value
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            Visitorbench(1, 1).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        checkneeded = Visitorbench(1, 2).Value
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            Visitorbench(1, 2).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        checkneeded = Visitorbench(1, 3).Value
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            Visitorbench(1, 3).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        checkneeded = Visitorbench(1, 4).Value
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            Visitorbench(1, 4).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        checkneeded = Visitorbench(1, 5).Value
        checkstring = Microsoft.VisualBasic.Left(checkneeded, 1)
        If checkstring = "-" Then
            ' Row 5 is the last visitor bench row checked. As on the home side, the visitor
            ' starters are never tested for a leading "-".
            Visitorbench(1, 5).Style.Font = New System.Drawing.Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        Else

        End If

        ' One repaint after all six checks covers every font that changed, rather than a repaint
        ' for each struck cell.
        Visitorbench.Refresh()

        ' vsubstitutes shows the Intro visitor label colours swapped, like the home label.
        vsubstitutes.ForeColor = visitorname.BackColor
        ' visitorname was recoloured from the Intro label before this point. vsubstitutes
        ' therefore uses those colours, not the vraw ones that Panel3 and Panel4 kept.
        vsubstitutes.BackColor = visitorname.ForeColor

        ' This is the same mapping as for hsubstitutes. Both labels read the single Intro.subs
        ' choice, so both sides always start with the same count.
        If Intro.subs.SelectedIndex = 2 Then
            ' Example: with SelectedIndex 3, the tests for 2, 0 and 1 all fail, and the fourth
            ' branch gives "Substitutions remaining: 6". This matches the home label, because both
            ' read the same choice.
            vsubstitutes.Text = "Substitutions remaining: 3"
        ElseIf Intro.subs.SelectedIndex = 0 Then
            vsubstitutes.Text = "Substitutions remaining: 1"
        ElseIf Intro.subs.SelectedIndex = 1 Then
            vsubstitutes.Text = "Substitutions remaining: 2"
        ElseIf Intro.subs.SelectedIndex = 3 Then
            vsubstitutes.Text = "Substitutions remaining: 6"
        ElseIf Intro.subs.SelectedIndex = 4 Then
            vsubstitutes.Text = "Substitutions remaining: 0"
        Else
            ' An index of -1, or of 5 and above, gives the unlimited text here just as it does on
            ' hsubstitutes.
            vsubstitutes.Text = "Unlimited Substitutions"
        End If

        ' Each pair is one visitor and one home tally, matching the v and h statistic labels
        ' coloured above. Every tally starts at zero before play.
        vfouls = 0
        ' Only these fourteen tallies are reset. This method sets the statistic labels' colours
        ' but never their text, so what they show is not updated here.
        hfouls = 0
        vyellows = 0
        hyellows = 0
        vreds = 0
        hreds = 0
        vshots = 0
        hshots = 0
        vsog = 0
        hsog = 0
        vsaves = 0
        hsaves = 0
        vcorners = 0
        hcorners = 0

        ' If Dice follows System.Random, Next(1, 3) excludes the upper bound and yields 1 or 2. A
        ' result of 1 sets vpossession and clears vballinsecondhalf, and any other result does the
        ' reverse. So vballinsecondhalf always ends up the opposite of vpossession.
        tempscore = Dice.Next(1, 3)
        ' tempscore is used only for this test and is not kept once Load returns. Both flags are
        ' written in each branch, so neither keeps a value from before this load.
        If (tempscore = 1) Then
            ' The two assignments may come in either order, because nothing between them reads
            ' either flag.
            vballinsecondhalf = False
            vpossession = True
        Else
            ' Any draw other than 1 comes here. The visitor side starts without the ball, and
            ' vballinsecondhalf is set True.
            vballinsecondhalf = True
            vpossession = False
        End If
    End Sub


End Class
