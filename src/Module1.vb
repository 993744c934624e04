''' <summary>
''' Holds program-wide state as Friend module fields that any form in the assembly can read and
''' write: one shared Random, Boolean flags, integer counters, and string slots for two sides'
''' lineups, player names, ratings and positions. The module declares no methods, so nothing here
''' sets an order of access; each value stays whatever its last writer set. Module fields live for
''' the whole process, so showing, hiding or reopening a form does not reset them. Fields with an
''' initializer start at that value. The rest take type defaults: Nothing for strings and arrays, 0
''' for integers.
''' </summary>
Module Module1
    ''' <summary>
    ''' One Random built when the module initializes and shared by every caller. Random is not
    ''' thread-safe, so calling it from several threads at once would need a lock.
    ''' </summary>
    Friend Dice As New Random
    Friend shotaction As Boolean = False
    Friend whistleaction As Boolean = False
    Friend corneraction As Boolean = False
    Friend goalkickaction As Boolean = False
    Friend FACrollaction As Boolean = False
    Friend unusualaction As Boolean = False
    ''' <summary>
    ''' This is the only Boolean here that starts True; all the other flags start False.
    ''' </summary>
    Friend startplay As Boolean = True
    Friend IFKaction As Boolean = False
    Friend DFKaction As Boolean = False
    Friend penaltyaction As Boolean = False
    Friend Goldengoal As Boolean = False
    Friend Goldengoaled As Boolean = False
    Friend keepercatchaction As Boolean = False
    Friend pkshootoutresult As Boolean = False
    Friend pkwalkup As Boolean = False
    ''' <summary>
    ''' The two shootout tallies start at 0.
    ''' </summary>
    Friend hpks As Integer = 0
    Friend vpks As Integer = 0
    ''' <summary>
    ''' Starts at 1 while the tallies above start at 0, so a reset for a new game must restore 1
    ''' here, not 0.
    ''' </summary>
    Friend pkround As Integer = 1
    Friend pkshootoutredux As Boolean = False
    Friend vpksubs As Boolean = False
    ''' <summary>
    ''' Starts as a single space, not an empty string, so a test against "" or String.Empty is False
    ''' on the initial value.
    ''' </summary>
    Friend PKresultforbox As String = " "
    Friend hpksubs As Boolean = False
    Friend injurycheckaction As Boolean = False
    Friend PKshootout As Boolean = False
    Friend startattack As Boolean = False
    Friend dropball As Boolean = False
    Friend throwin As Boolean = False
    ''' <summary>
    ''' The # suffix makes 4.5 a Double literal, which is implicitly converted to Decimal. The value
    ''' is exact in both types, so nothing is lost.
    ''' </summary>
    Friend zone As Decimal = 4.5#
    Friend vballinsecondhalf As Boolean = False
    Friend vpossession As Boolean = False
    ''' <summary>
    ''' Starts at 1 like vdefense below, not 0; a reset should restore 1.
    ''' </summary>
    Friend hdefense As Integer = 1
    Friend starter As String = ""
    Friend vdefense As Integer = 1
    Friend clockrun As Boolean = False
    Friend goalkickpost As Boolean = False
    Friend assistor1 As String = ""
    Friend timer As Integer = 0
    Friend extratime As Integer = 0
    ''' <summary>
    ''' Starts at 1, unlike the counters around it, which start at 0.
    ''' </summary>
    Friend refstoppage As Integer = 1
    Friend vcorners As Integer = 0
    Friend hcorners As Integer = 0
    Friend vshots As Integer = 0
    Friend hshots As Integer = 0
    Friend vsog As Integer = 0
    Friend hsog As Integer = 0
    Friend vscore As Integer = 0
    Friend hscore As Integer = 0
    Friend vsaves As Integer = 0
    Friend hsaves As Integer = 0
    Friend plus2bonus As Boolean = False
    Friend savekick As Boolean = False
    Friend goalieisinjured As Boolean = False
    Friend cornerkickpostaction As Boolean = False
    ''' <summary>
    ''' vcarded1 and hcarded1 have no initializer, so they start as Nothing, while vcarded2 and
    ''' hcarded2 start as "". VB's = treats Nothing and "" as equal, but calling .Length or another
    ''' member on the first pair throws until they are assigned.
    ''' </summary>
    Friend vcarded1 As String
    Friend hcarded1 As String
    Friend vcarded2 As String = ""
    Friend hcarded2 As String = ""
    Friend IDKaction As Boolean = False
    Friend comingofffreekick As Boolean = False
    Friend IDKresult As String = ""
    Friend DFKresult As String = ""
    Friend vyellows As Integer = 0
    Friend hyellows As Integer = 0
    Friend vreds As Integer = 0
    Friend hreds As Integer = 0
    Friend hfouls As Integer = 0
    Friend vfouls As Integer = 0
    Friend DKaction As Boolean = False
    Friend plus1bonus As Boolean = False
    ''' <summary>
    ''' Defaults to "CARD", so code that reads it before anything sets it sees that value.
    ''' </summary>
    Friend edittype As String = "CARD"
    Friend uselast As Integer = 0
    Friend PKpost As Boolean = False
    ''' <summary>
    ''' No initializer, so this is Nothing until assigned.
    ''' </summary>
    Friend PKshooter As String
    Friend pkpre0 As Boolean = False
    Friend pKpre1 As Boolean = False
    ''' <summary>
    ''' Thirty lineup slots: defence, midfield and forward, five each, for both sides. Each starts
    ''' as "-" so an unfilled slot shows a dash rather than Nothing.
    ''' </summary>
    Friend VDEF1 As String = "-"
    Friend VDEF2 As String = "-"
    Friend VDEF3 As String = "-"
    Friend VDEF4 As String = "-"
    Friend VDEF5 As String = "-"
    Friend VMID1 As String = "-"
    Friend VMID2 As String = "-"
    Friend VMID3 As String = "-"
    Friend VMID4 As String = "-"
    Friend VMID5 As String = "-"
    Friend VFWD1 As String = "-"
    Friend VFWD2 As String = "-"
    Friend VFWD3 As String = "-"
    Friend VFWD4 As String = "-"
    Friend VFWD5 As String = "-"
    Friend HDEF1 As String = "-"
    Friend HDEF2 As String = "-"
    Friend HDEF3 As String = "-"
    Friend HDEF4 As String = "-"
    Friend HDEF5 As String = "-"
    Friend HMID1 As String = "-"
    Friend HMID2 As String = "-"
    Friend HMID3 As String = "-"
    Friend HMID4 As String = "-"
    Friend HMID5 As String = "-"
    Friend HFWD1 As String = "-"
    Friend HFWD2 As String = "-"
    Friend HFWD3 As String = "-"
    Friend HFWD4 As String = "-"
    Friend HFWD5 As String = "-"
    ''' <summary>
    ''' The seventeen player fields are numbered 0 to 16, followed by two goalie fields numbered 0
    ''' and 1. The name, rating and position fields below run 1 to 17, so matching one set to the
    ''' other needs an offset of one. None of these has an initializer, so all start as Nothing.
    ''' </summary>
    Friend player0createrat As String
    Friend player1createrat As String
    Friend player2createrat As String
    Friend player3createrat As String
    Friend player4createrat As String
    Friend player5createrat As String
    Friend player6createrat As String
    Friend player7createrat As String
    Friend player8createrat As String
    Friend player9createrat As String
    Friend player10createrat As String
    Friend player11createrat As String
    Friend player12createrat As String
    Friend player13createrat As String
    Friend player14createrat As String
    Friend player15createrat As String
    Friend player16createrat As String
    Friend goalie0createrat As String
    Friend goalie1createrat As String
    Friend homeoffensiverating As String
    Friend homedefensiverating As String
    Friend roadoffensiverating As String
    Friend roaddefensiverating As String
    ''' <summary>
    ''' Seventeen name slots numbered from 1, one per index in the rating and position fields that
    ''' follow. All start as Nothing.
    ''' </summary>
    Friend vplayername1 As String
    Friend vplayername2 As String
    Friend vplayername3 As String
    Friend vplayername4 As String
    Friend vplayername5 As String
    Friend vplayername6 As String
    Friend vplayername7 As String
    Friend vplayername8 As String
    Friend vplayername9 As String
    Friend vplayername10 As String
    Friend vplayername11 As String
    Friend vplayername12 As String
    Friend vplayername13 As String
    Friend vplayername14 As String
    Friend vplayername15 As String
    Friend vplayername16 As String
    Friend vplayername17 As String
    Friend vplayerrating1 As String
    Friend vplayerrating2 As String
    Friend vplayerrating3 As String
    Friend vplayerrating4 As String
    Friend vplayerrating5 As String
    Friend vplayerrating6 As String
    Friend vplayerrating7 As String
    Friend vplayerrating8 As String
    Friend vplayerrating9 As String
    Friend vplayerrating10 As String
    Friend vplayerrating11 As String
    Friend vplayerrating12 As String
    Friend vplayerrating13 As String
    Friend vplayerrating14 As String
    Friend vplayerrating15 As String
    Friend vplayerrating16 As String
    Friend vplayerrating17 As String
    Friend vplayerposition1 As String
    Friend vplayerposition2 As String
    Friend vplayerposition3 As String
    Friend vplayerposition4 As String
    Friend vplayerposition5 As String
    Friend vplayerposition6 As String
    Friend vplayerposition7 As String
    Friend vplayerposition8 As String
    Friend vplayerposition9 As String
    Friend vplayerposition10 As String
    Friend vplayerposition11 As String
    Friend vplayerposition12 As String
    Friend vplayerposition13 As String
    Friend vplayerposition14 As String
    Friend vplayerposition15 As String
    Friend vplayerposition16 As String
    Friend vplayerposition17 As String
    Friend hplayername1 As String
    Friend hplayername2 As String
    Friend hplayername3 As String
    Friend hplayername4 As String
    Friend hplayername5 As String
    Friend hplayername6 As String
    Friend hplayername7 As String
    Friend hplayername8 As String
    Friend hplayername9 As String
    Friend hplayername10 As String
    Friend hplayername11 As String
    Friend hplayername12 As String
    Friend hplayername13 As String
    Friend hplayername14 As String
    Friend hplayername15 As String
    Friend hplayername16 As String
    Friend hplayername17 As String
    ''' <summary>
    ''' The rating fields hold strings, so any arithmetic on them needs an explicit conversion.
    ''' Under Option Strict Off, VB converts them implicitly and throws on text that isn't numeric.
    ''' </summary>
    Friend hplayerrating1 As String
    Friend hplayerrating2 As String
    Friend hplayerrating3 As String
    Friend hplayerrating4 As String
    Friend hplayerrating5 As String
    Friend hplayerrating6 As String
    Friend hplayerrating7 As String
    Friend hplayerrating8 As String
    Friend hplayerrating9 As String
    Friend hplayerrating10 As String
    Friend hplayerrating11 As String
    Friend hplayerrating12 As String
    Friend hplayerrating13 As String
    Friend hplayerrating14 As String
    Friend hplayerrating15 As String
    Friend hplayerrating16 As String
    Friend hplayerrating17 As String
    Friend hplayerposition1 As String
    Friend hplayerposition2 As String
    Friend hplayerposition3 As String
    Friend hplayerposition4 As String
    Friend hplayerposition5 As String
    Friend hplayerposition6 As String
    Friend hplayerposition7 As String
    Friend hplayerposition8 As String
    Friend hplayerposition9 As String
    Friend hplayerposition10 As String
    Friend hplayerposition11 As String
    Friend hplayerposition12 As String
    Friend hplayerposition13 As String
    Friend hplayerposition14 As String
    Friend hplayerposition15 As String
    Friend hplayerposition16 As String
    Friend hplayerposition17 As String
    ''' <summary>
    ''' Both team names start as Nothing until assigned.
    ''' </summary>
    Friend vteamname As String
    Friend hteamname As String
    Friend vshottime As Boolean = False
    Friend hshottime As Boolean = False
    Friend vshotthinktime As Boolean = False
    Friend hshotthinktime As Boolean = False
    Friend vautosubtime As Boolean = False
    Friend hautosubtime As Boolean = False
    ''' <summary>
    ''' These arrays are declared without a size, so each is Nothing until assigned. Reading .Length
    ''' or an element first throws NullReferenceException.
    ''' </summary>
    Friend hraw() As String
    Friend craw() As String
    Friend vraw() As String
    ''' <summary>
    ''' These Integers have no initializer, so they start at 0; the aggregate sums accumulate from
    ''' that zero.
    ''' </summary>
    Friend homeroad As Integer
    Friend homlegonetotal As Integer
    Friend vislegonetotal As Integer
    Friend homaggregate As Integer
    Friend visaggregate As Integer
    Friend shootoutshooter As String
    Friend goalkicktype As Integer
    Friend goalscorer As String
    Friend assistor As String
    Friend attacker As String
    Friend defender As String
    Friend cornerkicker As String
    Friend cornerattacker As String
    Friend cornerkeeper As String
    Friend cornerdefender As String
    Friend hdefensecheck As String
    Friend vdefensecheck As String
    Friend FACtype As String
    ''' <summary>
    ''' All six colour-component integers default to 0.
    ''' </summary>
    Friend nameforeactiver As Integer
    Friend nameforeactiveg As Integer
    Friend nameforeactiveb As Integer
    Friend namebackactiver As Integer
    Friend firstname As String
    Friend lastname As String
    Friend namebackactiveg As Integer
    Friend namebackactiveb As Integer
    ''' <summary>
    ''' 1.0 is a Double literal converted to Decimal; the value is exact, so the field holds exactly
    ''' 1.
    ''' </summary>
    Friend speeed As Decimal = 1.0
End Module
