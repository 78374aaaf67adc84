' Fills two FlexCell grids on the print form, grdData and grdTables, with pick-lists of printable
' items for one of three record kinds: events, staff or organisations. Each loader clears both
' grids and reshapes them to two columns. It then writes one item per row, with the visible label
' in column 1 and a numeric code, stored as text, in hidden column 0. Row 0 is kept as a
' zero-height header, so items start at row 1 and the row count is always the item count plus one.
' Calling any loader replaces what the previous one put in both grids, so only one kind's lists
' are present at a time.
Partial Public Class frmOEPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the event lists: 56 data fields in grdData and 30 layout and table items in
    ''' grdTables. Codes do not follow label order; for example, 184 sits in row 5 between 104 and
    ''' 167. A caller must therefore read the code from column 0 rather than infer it from the row
    ''' position.
    ''' </summary>
    Private Sub load_event_fields()
        ' g is reused: it points at grdData for this block and is reassigned to grdTables further
        ' down, so both grids go through the same setup steps.
        Dim g As FlexCell.Grid = Me.grdData
        With g
            ' Clears every existing cell, using the grid's current size before Rows and Cols
            ' change, so it reaches the cells left behind by whichever loader ran last.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            ' Cols = 2 fixes the shape at exactly two columns whatever it was before, so every row
            ' is code then label.
            .Cols = 2
            ' Zero width hides column 0, which holds the code; the user sees only the label, while
            ' the code stays readable through Cell(r, 0).Text.
            .Column(0).Width = 0
            ' Stretches column 1, the only visible column, across the grid's remaining width.
            .ExtendLastCol = True

            ' Cutting the grid down to the single header row and hiding it first means the zero
            ' height is set before any item rows exist, so it cannot land on an item row.
            .Rows = 1
            .Row(0).Height = 0

            ' 57 rows = hidden row 0 plus 56 items in rows 1 to 56. Adding or removing an item
            ' means changing this count so that the last Cell row index stays at Rows - 1.
            .Rows = 57
            ' Each line pairs a label with its code; the code is written as a string, so any
            ' reader compares or parses text, not numbers.
            .Cell(1, 1).Text = "Title" : .Cell(1, 0).Text = "101"
            .Cell(2, 1).Text = "Risk Category" : .Cell(2, 0).Text = "102"
            .Cell(3, 1).Text = "Type" : .Cell(3, 0).Text = "103"
            .Cell(4, 1).Text = "Person in charge" : .Cell(4, 0).Text = "104"
            .Cell(5, 1).Text = "PIC Cell phone" : .Cell(5, 0).Text = "184"
            .Cell(6, 1).Text = "Group" : .Cell(6, 0).Text = "167"
            .Cell(7, 1).Text = "Location" : .Cell(7, 0).Text = "105"
            .Cell(8, 1).Text = "Term" : .Cell(8, 0).Text = "106"
            .Cell(9, 1).Text = "Week" : .Cell(9, 0).Text = "140"
            .Cell(10, 1).Text = "Time Period" : .Cell(10, 0).Text = "136"
            .Cell(11, 1).Text = "Staffing" : .Cell(11, 0).Text = "138"
            .Cell(12, 1).Text = "Departure date" : .Cell(12, 0).Text = "107"
            .Cell(13, 1).Text = "Departure time" : .Cell(13, 0).Text = "108"
            .Cell(14, 1).Text = "Return date" : .Cell(14, 0).Text = "109"
            .Cell(15, 1).Text = "Return time" : .Cell(15, 0).Text = "110"
            .Cell(16, 1).Text = "Timing" : .Cell(16, 0).Text = "171"
            .Cell(17, 1).Text = "Hours" : .Cell(17, 0).Text = "166"
            .Cell(18, 1).Text = "Purpose" : .Cell(18, 0).Text = "143"
            .Cell(19, 1).Text = "Curriculum Areas" : .Cell(19, 0).Text = "118"
            .Cell(20, 1).Text = "Programmed activities" : .Cell(20, 0).Text = "133"
            .Cell(21, 1).Text = "Hazards" : .Cell(21, 0).Text = "144"
            .Cell(22, 1).Text = "RAMS" : .Cell(22, 0).Text = "111"
            .Cell(23, 1).Text = "SOPs" : .Cell(23, 0).Text = "117"
            .Cell(24, 1).Text = "Contractor 1" : .Cell(24, 0).Text = "137"
            .Cell(25, 1).Text = "Contractor 1 details" : .Cell(25, 0).Text = "181"
            .Cell(26, 1).Text = "Contractor 2" : .Cell(26, 0).Text = "145"
            .Cell(27, 1).Text = "Contractor 2 details" : .Cell(27, 0).Text = "182"
            .Cell(28, 1).Text = "Other staff" : .Cell(28, 0).Text = "146"
            .Cell(29, 1).Text = "Other adults" : .Cell(29, 0).Text = "112"
            .Cell(30, 1).Text = "Cost per student" : .Cell(30, 0).Text = "113"
            .Cell(31, 1).Text = "Financial details" : .Cell(31, 0).Text = "114"
            .Cell(32, 1).Text = "Transport details" : .Cell(32, 0).Text = "115"
            .Cell(33, 1).Text = "Accommodation" : .Cell(33, 0).Text = "135"
            .Cell(34, 1).Text = "Accommodation details" : .Cell(34, 0).Text = "116"
            .Cell(35, 1).Text = "Pre-knowledge" : .Cell(35, 0).Text = "147"
            .Cell(36, 1).Text = "Pre-visit?" : .Cell(36, 0).Text = "127"
            .Cell(37, 1).Text = "Event Planner" : .Cell(37, 0).Text = "125"
            .Cell(38, 1).Text = "SOLVELIX" : .Cell(38, 0).Text = "126"
            .Cell(39, 1).Text = "Age range" : .Cell(39, 0).Text = "128"
            .Cell(40, 1).Text = "Max boys" : .Cell(40, 0).Text = "129"
            .Cell(41, 1).Text = "Max girls" : .Cell(41, 0).Text = "130"
            .Cell(42, 1).Text = "Max students" : .Cell(42, 0).Text = "141"
            .Cell(43, 1).Text = "Adult-student ratio" : .Cell(43, 0).Text = "131"
            .Cell(44, 1).Text = "Leader-student ratio" : .Cell(44, 0).Text = "132"
            .Cell(45, 1).Text = "School Contact" : .Cell(45, 0).Text = "142"
            .Cell(46, 1).Text = "School Contact details" : .Cell(46, 0).Text = "183"
            .Cell(47, 1).Text = "School Contact phone" : .Cell(47, 0).Text = "185"
            .Cell(48, 1).Text = "No of Teachers" : .Cell(48, 0).Text = "148"
            .Cell(49, 1).Text = "No of Student helpers" : .Cell(49, 0).Text = "149"
            .Cell(50, 1).Text = "No of volunteers" : .Cell(50, 0).Text = "150"
            .Cell(51, 1).Text = "No of nights" : .Cell(51, 0).Text = "151"
            .Cell(52, 1).Text = "Transport" : .Cell(52, 0).Text = "134"
            .Cell(53, 1).Text = "Transport used" : .Cell(53, 0).Text = "152"
            .Cell(54, 1).Text = "Distance travelled" : .Cell(54, 0).Text = "153"
            .Cell(55, 1).Text = "Costs" : .Cell(55, 0).Text = "154"
            ' School name uses code 99, which grdTables also uses for Tickbox right. Codes are
            ' only distinct within one grid, so a code means something only together with the grid
            ' it came from.
            .Cell(56, 1).Text = "School name" : .Cell(56, 0).Text = "99"
        End With

        ' Same setup as grdData, now applied to the list of pages, frames, tick boxes and tables.
        g = Me.grdTables
        With g
            ' As above, the clear runs before resizing so no text from a previous kind's table
            ' list survives in the rows that are kept.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Column(0).Width = 0
            .ExtendLastCol = True

            .Rows = 1
            .Row(0).Height = 0

            ' 31 rows = hidden header plus 30 items in rows 1 to 30.
            .Rows = 31
            ' Page breaks, tick boxes, frames and lists are mixed in one list. The frame and tick
            ' box codes (94 to 99) fall below the 200 series used by the other items, so the
            ' numeric range alone does not group them.
            .Cell(1, 1).Text = "New page - portrait" : .Cell(1, 0).Text = "201"
            .Cell(2, 1).Text = "New page - landscape" : .Cell(2, 0).Text = "202"
            ' Tick box codes 98, 96 and 99 carry the same left, centre and right labels in the
            ' staff and organisation table lists too.
            .Cell(3, 1).Text = "Tickbox left" : .Cell(3, 0).Text = "98"
            .Cell(4, 1).Text = "Tickbox centre" : .Cell(4, 0).Text = "96"
            .Cell(5, 1).Text = "Tickbox right" : .Cell(5, 0).Text = "99"
            .Cell(6, 1).Text = "Participants 1" : .Cell(6, 0).Text = "203"
            ' Frame codes 97, 94 and 95 are not ordered by size: 1/3 is 97 while 1/4 and 1/5 are
            ' 94 and 95.
            .Cell(7, 1).Text = "Frame 1/3 page" : .Cell(7, 0).Text = "97"
            .Cell(8, 1).Text = "Frame 1/4 page" : .Cell(8, 0).Text = "94"
            .Cell(9, 1).Text = "Frame 1/5 page" : .Cell(9, 0).Text = "95"
            .Cell(10, 1).Text = "Participants 2" : .Cell(10, 0).Text = "204"
            .Cell(11, 1).Text = "Emergency phone list" : .Cell(11, 0).Text = "205"
            .Cell(12, 1).Text = "Planned Activities list" : .Cell(12, 0).Text = "206"
            .Cell(13, 1).Text = "Vehicle passenger list" : .Cell(13, 0).Text = "207"
            .Cell(14, 1).Text = "Permission to travel in vehicle" : .Cell(14, 0).Text = "208"
            .Cell(15, 1).Text = "Permission to drive on SOLVELIX event" : .Cell(15, 0).Text = "209"
            .Cell(16, 1).Text = "Permission to carry passenger(s)" : .Cell(16, 0).Text = "210"
            .Cell(17, 1).Text = "Media wallet cards 1" : .Cell(17, 0).Text = "211"
            .Cell(18, 1).Text = "Media wallet cards 2" : .Cell(18, 0).Text = "212"
            .Cell(19, 1).Text = "Evaluation : outcomes" : .Cell(19, 0).Text = "213"
            .Cell(20, 1).Text = "Evaluation : items" : .Cell(20, 0).Text = "214"
            .Cell(21, 1).Text = "Equipment Log" : .Cell(21, 0).Text = "215"
            .Cell(22, 1).Text = "Event & Staff register" : .Cell(22, 0).Text = "216"
            .Cell(23, 1).Text = "The 'bodies' image" : .Cell(23, 0).Text = "217"
            .Cell(24, 1).Text = "Injury Report Details" : .Cell(24, 0).Text = "218"
            .Cell(25, 1).Text = "List of risks" : .Cell(25, 0).Text = "219"
            .Cell(26, 1).Text = "RAMS factors and strategies" : .Cell(26, 0).Text = "220"
            .Cell(27, 1).Text = "Critical incident management" : .Cell(27, 0).Text = "221"
            .Cell(28, 1).Text = "Rams : Docs and competencies" : .Cell(28, 0).Text = "222"
            .Cell(29, 1).Text = "Event Hazards" : .Cell(29, 0).Text = "223"
            .Cell(30, 1).Text = "Safety Action Plan" : .Cell(30, 0).Text = "224"
        End With
    End Sub

    ''' <summary>
    ''' Builds the staff lists: 71 fields in grdData and 12 items in grdTables. Codes are in the 500
    ''' and 600 range plus the shared 99.
    ''' </summary>
    Private Sub load_staff_fields()
        Dim g As FlexCell.Grid = Me.grdData
        With g
            ' Clears the grid left by the previous loader, at its old size, before reshaping.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Column(0).Width = 0
            .ExtendLastCol = True

            .Rows = 1
            .Row(0).Height = 0

            ' 72 rows = hidden row 0 plus 71 fields. Several numbers in the 500 range are skipped
            ' (531, 534 and 539, among others), so codes are not consecutive and cannot be worked
            ' out from the row index.
            .Rows = 72
            .Cell(1, 1).Text = "Family name" : .Cell(1, 0).Text = "501"
            .Cell(2, 1).Text = "First names" : .Cell(2, 0).Text = "502"
            .Cell(3, 1).Text = "Category" : .Cell(3, 0).Text = "503"
            .Cell(4, 1).Text = "Code" : .Cell(4, 0).Text = "504"
            .Cell(5, 1).Text = "Gender" : .Cell(5, 0).Text = "505"
            .Cell(6, 1).Text = "Date of Birth" : .Cell(6, 0).Text = "506"
            .Cell(7, 1).Text = "House" : .Cell(7, 0).Text = "507"
            .Cell(8, 1).Text = "Address1" : .Cell(8, 0).Text = "508"
            .Cell(9, 1).Text = "Address2" : .Cell(9, 0).Text = "509"
            .Cell(10, 1).Text = "Address3" : .Cell(10, 0).Text = "510"
            .Cell(11, 1).Text = "Address4" : .Cell(11, 0).Text = "511"
            .Cell(12, 1).Text = "Home phone" : .Cell(12, 0).Text = "512"
            .Cell(13, 1).Text = "Cell phone" : .Cell(13, 0).Text = "513"
            .Cell(14, 1).Text = "School email" : .Cell(14, 0).Text = "514"
            .Cell(15, 1).Text = "Home email" : .Cell(15, 0).Text = "515"
            .Cell(16, 1).Text = "EM1 Name" : .Cell(16, 0).Text = "516"
            .Cell(17, 1).Text = "EM1 Address" : .Cell(17, 0).Text = "517"
            .Cell(18, 1).Text = "EM1 Relationshop" : .Cell(18, 0).Text = "518"
            .Cell(19, 1).Text = "EM1 Dayphone" : .Cell(19, 0).Text = "519"
            .Cell(20, 1).Text = "EM1 Evphone" : .Cell(20, 0).Text = "520"
            .Cell(21, 1).Text = "EM1 Cellphone" : .Cell(21, 0).Text = "521"
            .Cell(22, 1).Text = "EM2 Name" : .Cell(22, 0).Text = "522"
            .Cell(23, 1).Text = "EM2 Address" : .Cell(23, 0).Text = "523"
            .Cell(24, 1).Text = "EM2 Relationshop" : .Cell(24, 0).Text = "524"
            .Cell(25, 1).Text = "EM2 Dayphone" : .Cell(25, 0).Text = "525"
            .Cell(26, 1).Text = "EM2 Evphone" : .Cell(26, 0).Text = "526"
            .Cell(27, 1).Text = "EM2 Cellphone" : .Cell(27, 0).Text = "527"
            .Cell(28, 1).Text = "Doctor" : .Cell(28, 0).Text = "528"
            .Cell(29, 1).Text = "CommunityCard" : .Cell(29, 0).Text = "529"
            .Cell(30, 1).Text = "Medic Alert" : .Cell(30, 0).Text = "530"
            .Cell(31, 1).Text = "Medical notes" : .Cell(31, 0).Text = "532"
            .Cell(32, 1).Text = "Majorinjuries" : .Cell(32, 0).Text = "533"
            .Cell(33, 1).Text = "Tetanus date" : .Cell(33, 0).Text = "535"
            .Cell(34, 1).Text = "Diet requirements" : .Cell(34, 0).Text = "536"
            .Cell(35, 1).Text = "Medication approval" : .Cell(35, 0).Text = "537"
            ' Code 602 sits in row 36 between 537 and 538, another place where row order and code
            ' order differ.
            .Cell(36, 1).Text = "Medications approved" : .Cell(36, 0).Text = "602"
            .Cell(37, 1).Text = "Swim 200m" : .Cell(37, 0).Text = "538"
            .Cell(38, 1).Text = "Swim in deep water" : .Cell(38, 0).Text = "540"
            .Cell(39, 1).Text = "Tread water for 3min" : .Cell(39, 0).Text = "541"
            .Cell(40, 1).Text = "License No" : .Cell(40, 0).Text = "546"
            .Cell(41, 1).Text = "License Areas" : .Cell(41, 0).Text = "547"
            .Cell(42, 1).Text = "License Issue date" : .Cell(42, 0).Text = "548"
            .Cell(43, 1).Text = "License Expiry date" : .Cell(43, 0).Text = "549"
            .Cell(44, 1).Text = "Veh1 Make" : .Cell(44, 0).Text = "550"
            .Cell(45, 1).Text = "Veh1 Model" : .Cell(45, 0).Text = "551"
            .Cell(46, 1).Text = "Veh1 Colour" : .Cell(46, 0).Text = "552"
            .Cell(47, 1).Text = "Veh1 Reg" : .Cell(47, 0).Text = "553"
            .Cell(48, 1).Text = "Veh2 Make" : .Cell(48, 0).Text = "554"
            .Cell(49, 1).Text = "Veh2 Model" : .Cell(49, 0).Text = "555"
            .Cell(50, 1).Text = "Veh2 Colour" : .Cell(50, 0).Text = "556"
            .Cell(51, 1).Text = "Veh2 Reg" : .Cell(51, 0).Text = "557"
            .Cell(52, 1).Text = "Position" : .Cell(52, 0).Text = "558"
            .Cell(53, 1).Text = "Faculty" : .Cell(53, 0).Text = "559"
            .Cell(54, 1).Text = "Departments" : .Cell(54, 0).Text = "560"
            .Cell(55, 1).Text = "First Aid Current" : .Cell(55, 0).Text = "589"
            .Cell(56, 1).Text = "First Aid Type" : .Cell(56, 0).Text = "590"
            .Cell(57, 1).Text = "First Aid Valid Date" : .Cell(57, 0).Text = "591"
            .Cell(58, 1).Text = "First Aid Lapsed Date" : .Cell(58, 0).Text = "592"
            .Cell(59, 1).Text = "First Aid Comment" : .Cell(59, 0).Text = "593"
            .Cell(60, 1).Text = "Teacher registration Current" : .Cell(60, 0).Text = "594"
            .Cell(61, 1).Text = "Teacher registration Type" : .Cell(61, 0).Text = "595"
            .Cell(62, 1).Text = "Life Saving Current" : .Cell(62, 0).Text = "596"
            .Cell(63, 1).Text = "Life Saving Type" : .Cell(63, 0).Text = "597"
            .Cell(64, 1).Text = "Life Saving Valid Date" : .Cell(64, 0).Text = "598"
            .Cell(65, 1).Text = "Life Saving Lapsed Date" : .Cell(65, 0).Text = "599"
            .Cell(66, 1).Text = "Life Saving Comment" : .Cell(66, 0).Text = "600"
            .Cell(67, 1).Text = "Police vetted?" : .Cell(67, 0).Text = "605"
            .Cell(68, 1).Text = "Application date" : .Cell(68, 0).Text = "606"
            .Cell(69, 1).Text = "Approval date" : .Cell(69, 0).Text = "607"
            .Cell(70, 1).Text = "Expiry date" : .Cell(70, 0).Text = "608"
            ' Code 99 again marks School name, matching the event and organisation data lists.
            .Cell(71, 1).Text = "School name" : .Cell(71, 0).Text = "99"
        End With

        g = Me.grdTables
        With g
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Column(0).Width = 0
            .ExtendLastCol = True

            ' Unlike the other blocks, there is no Rows = 1 step here. Rows goes straight to 13
            ' and row 0 is hidden afterwards, which still leaves one hidden header and 12 items in
            ' rows 1 to 12.
            .Rows = 13
            .Row(0).Height = 0
            .Cell(1, 1).Text = "Tick box left" : .Cell(1, 0).Text = "98"
            .Cell(2, 1).Text = "Tick box centre" : .Cell(2, 0).Text = "96"
            .Cell(3, 1).Text = "Tick box right" : .Cell(3, 0).Text = "99"
            ' New page here is 501, the same number grdData uses for Family name. The two grids
            ' are separate code spaces, so the number alone does not say which item was chosen.
            .Cell(4, 1).Text = "New page" : .Cell(4, 0).Text = "501"
            .Cell(5, 1).Text = "Medical conditions" : .Cell(5, 0).Text = "502"
            .Cell(6, 1).Text = "Medication details" : .Cell(6, 0).Text = "503"
            .Cell(7, 1).Text = "Allergies" : .Cell(7, 0).Text = "504"
            .Cell(8, 1).Text = "Medication Consent" : .Cell(8, 0).Text = "505"
            .Cell(9, 1).Text = "Skills Exp Quals" : .Cell(9, 0).Text = "506"
            .Cell(10, 1).Text = "Other Qualifications" : .Cell(10, 0).Text = "507"
            .Cell(11, 1).Text = "Aquatic checks" : .Cell(11, 0).Text = "508"
            .Cell(12, 1).Text = "Photograph" : .Cell(12, 0).Text = "509"
        End With
    End Sub

    ''' <summary>
    ''' Builds the organisation lists: 67 fields in grdData and 17 items in grdTables. Codes are
    ''' mostly in the 800 range, plus 903 and the shared 99.
    ''' </summary>
    Private Sub load_organisation_fields()
        Dim g As FlexCell.Grid = Me.grdData
        With g
            ' Clears whatever the previous loader left, at the grid's old size, before the new
            ' shape is set.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Column(0).Width = 0
            .ExtendLastCol = True

            .Rows = 1
            .Row(0).Height = 0

            ' 68 rows = hidden row 0 plus 67 fields, ending at row 67 with School name.
            .Rows = 68
            .Cell(1, 1).Text = "Name" : .Cell(1, 0).Text = "801"
            ' Contact is 863 though it sits in row 2, and 903 appears in row 12; rows are ordered
            ' for reading, not by code.
            .Cell(2, 1).Text = "Contact" : .Cell(2, 0).Text = "863"
            .Cell(3, 1).Text = "Category" : .Cell(3, 0).Text = "803"
            .Cell(4, 1).Text = "Address1" : .Cell(4, 0).Text = "808"
            .Cell(5, 1).Text = "Address2" : .Cell(5, 0).Text = "809"
            .Cell(6, 1).Text = "Address3" : .Cell(6, 0).Text = "810"
            .Cell(7, 1).Text = "Address4" : .Cell(7, 0).Text = "811"
            .Cell(8, 1).Text = "Business phone" : .Cell(8, 0).Text = "812"
            .Cell(9, 1).Text = "Fax" : .Cell(9, 0).Text = "864"
            .Cell(10, 1).Text = "Cell phone" : .Cell(10, 0).Text = "813"
            .Cell(11, 1).Text = "Email" : .Cell(11, 0).Text = "814"
            .Cell(12, 1).Text = "Time a contractor" : .Cell(12, 0).Text = "903"
            .Cell(13, 1).Text = "EM1 Name" : .Cell(13, 0).Text = "816"
            .Cell(14, 1).Text = "EM1 Address" : .Cell(14, 0).Text = "817"
            .Cell(15, 1).Text = "EM1 Relationshop" : .Cell(15, 0).Text = "818"
            .Cell(16, 1).Text = "EM1 Dayphone" : .Cell(16, 0).Text = "819"
            .Cell(17, 1).Text = "EM1 Evphone" : .Cell(17, 0).Text = "820"
            .Cell(18, 1).Text = "EM1 Cellphone" : .Cell(18, 0).Text = "821"
            .Cell(19, 1).Text = "EM2 Name" : .Cell(19, 0).Text = "822"
            .Cell(20, 1).Text = "EM2 Address" : .Cell(20, 0).Text = "823"
            .Cell(21, 1).Text = "EM2 Relationshop" : .Cell(21, 0).Text = "824"
            .Cell(22, 1).Text = "EM2 Dayphone" : .Cell(22, 0).Text = "825"
            .Cell(23, 1).Text = "EM2 Evphone" : .Cell(23, 0).Text = "826"
            .Cell(24, 1).Text = "EM2 Cellphone" : .Cell(24, 0).Text = "827"
            .Cell(25, 1).Text = "Doctor" : .Cell(25, 0).Text = "828"
            .Cell(26, 1).Text = "CommunityCard" : .Cell(26, 0).Text = "829"
            .Cell(27, 1).Text = "Medic Alert" : .Cell(27, 0).Text = "830"
            .Cell(28, 1).Text = "Medical notes" : .Cell(28, 0).Text = "832"
            .Cell(29, 1).Text = "Majorinjuries" : .Cell(29, 0).Text = "833"
            .Cell(30, 1).Text = "Tetanus date" : .Cell(30, 0).Text = "835"
            .Cell(31, 1).Text = "Diet requirements" : .Cell(31, 0).Text = "836"
            .Cell(32, 1).Text = "Medication approval" : .Cell(32, 0).Text = "837"
            .Cell(33, 1).Text = "Ref1 Name" : .Cell(33, 0).Text = "865"
            .Cell(34, 1).Text = "Ref1 Address" : .Cell(34, 0).Text = "866"
            .Cell(35, 1).Text = "Ref1 Phone" : .Cell(35, 0).Text = "867"
            .Cell(36, 1).Text = "Ref2 Name" : .Cell(36, 0).Text = "868"
            .Cell(37, 1).Text = "Ref2 Address" : .Cell(37, 0).Text = "869"
            .Cell(38, 1).Text = "Ref2 Phone" : .Cell(38, 0).Text = "870"
            .Cell(39, 1).Text = "Recommended by" : .Cell(39, 0).Text = "871"
            .Cell(40, 1).Text = "Criteria 1" : .Cell(40, 0).Text = "872"
            ' Crit Text rows are interleaved with their Criteria rows, so codes 876, 877 and 878
            ' alternate with 872 to 875 going down the list.
            .Cell(41, 1).Text = "Crit Text 1" : .Cell(41, 0).Text = "876"
            .Cell(42, 1).Text = "Criteria 2" : .Cell(42, 0).Text = "873"
            .Cell(43, 1).Text = "Crit Text 2" : .Cell(43, 0).Text = "877"
            .Cell(44, 1).Text = "Criteria 3" : .Cell(44, 0).Text = "874"
            .Cell(45, 1).Text = "Criteria 4" : .Cell(45, 0).Text = "875"
            .Cell(46, 1).Text = "Crit Text 4" : .Cell(46, 0).Text = "878"
            .Cell(47, 1).Text = "Leadership Quals 1" : .Cell(47, 0).Text = "879"
            .Cell(48, 1).Text = "Leadership Quals 2" : .Cell(48, 0).Text = "880"
            .Cell(49, 1).Text = "Leadership Quals 3" : .Cell(49, 0).Text = "881"
            .Cell(50, 1).Text = "Safety 1" : .Cell(50, 0).Text = "882"
            .Cell(51, 1).Text = "Safety 2" : .Cell(51, 0).Text = "883"
            .Cell(52, 1).Text = "Safety 3" : .Cell(52, 0).Text = "884"
            .Cell(53, 1).Text = "Safety 4" : .Cell(53, 0).Text = "885"
            .Cell(54, 1).Text = "Safety 5" : .Cell(54, 0).Text = "886"
            .Cell(55, 1).Text = "FirstAid" : .Cell(55, 0).Text = "887"
            .Cell(56, 1).Text = "Transport" : .Cell(56, 0).Text = "888"
            .Cell(57, 1).Text = "First Aid Current" : .Cell(57, 0).Text = "889"
            .Cell(58, 1).Text = "First Aid Type" : .Cell(58, 0).Text = "890"
            .Cell(59, 1).Text = "First Aid Valid Date" : .Cell(59, 0).Text = "891"
            .Cell(60, 1).Text = "First Aid Lapsed Date" : .Cell(60, 0).Text = "892"
            .Cell(61, 1).Text = "First Aid Comment" : .Cell(61, 0).Text = "893"
            .Cell(62, 1).Text = "Life Saving Current" : .Cell(62, 0).Text = "896"
            .Cell(63, 1).Text = "Life Saving Type" : .Cell(63, 0).Text = "897"
            .Cell(64, 1).Text = "Life Saving Valid Date" : .Cell(64, 0).Text = "898"
            .Cell(65, 1).Text = "Life Saving Lapsed Date" : .Cell(65, 0).Text = "899"
            .Cell(66, 1).Text = "Life Saving Comment" : .Cell(66, 0).Text = "900"
            ' School name keeps code 99, as in the event and staff data lists.
            .Cell(67, 1).Text = "School name" : .Cell(67, 0).Text = "99"

        End With

        g = Me.grdTables
        With g
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Column(0).Width = 0
            .ExtendLastCol = True

            ' Same hide-header-then-grow order as the event and organisation data grids.
            .Rows = 1
            .Row(0).Height = 0

            ' 18 rows = hidden header plus 17 items in rows 1 to 17.
            .Rows = 18
            .Cell(1, 1).Text = "Tick box left" : .Cell(1, 0).Text = "98"
            .Cell(2, 1).Text = "Tick box centre" : .Cell(2, 0).Text = "96"
            .Cell(3, 1).Text = "Tick box right" : .Cell(3, 0).Text = "99"
            ' Codes 801 to 814 from this row onward repeat numbers that grdData uses for other
            ' fields; for example, 801 is Name there. Readers must keep track of which grid a code
            ' came from.
            .Cell(4, 1).Text = "New page" : .Cell(4, 0).Text = "801"
            .Cell(5, 1).Text = "Medical conditions" : .Cell(5, 0).Text = "802"
            .Cell(6, 1).Text = "Medication details" : .Cell(6, 0).Text = "803"
            .Cell(7, 1).Text = "Allergies" : .Cell(7, 0).Text = "804"
            .Cell(8, 1).Text = "Medication Consent" : .Cell(8, 0).Text = "805"
            .Cell(9, 1).Text = "Skills Exp Quals" : .Cell(9, 0).Text = "806"
            .Cell(10, 1).Text = "Other Qualifications" : .Cell(10, 0).Text = "807"
            .Cell(11, 1).Text = "Staff Standards 1" : .Cell(11, 0).Text = "808"
            .Cell(12, 1).Text = "Staff Standards 2" : .Cell(12, 0).Text = "809"
            .Cell(13, 1).Text = "Staff Standards 3" : .Cell(13, 0).Text = "810"
            .Cell(14, 1).Text = "Staff Standards 4" : .Cell(14, 0).Text = "811"
            .Cell(15, 1).Text = "Safety Procedures" : .Cell(15, 0).Text = "812"
            .Cell(16, 1).Text = "Staff attending table" : .Cell(16, 0).Text = "813"
            .Cell(17, 1).Text = "Provider staff attending table" : .Cell(17, 0).Text = "814"
        End With
    End Sub

End Class
