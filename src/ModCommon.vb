''' <summary>
''' Values shared by the forms, the NC reader and the plot and check functions.
''' </summary>
Module ModCommon
    ''言語と画面
    Public English As Boolean
    Public LangButton As Boolean
    Public Curdr As String = ""

    ''設定 (Parameter.ini)
    Public UseEditor As String = ""
    Public FastX As Integer
    Public FastY As Integer
    Public FastZ As Integer
    Public G00Hosei As Double
    Public G01Hosei As Double
    Public ChangeG01 As Integer
    Public RapidFeed As Integer

    ''ミラーの種類と単位 (Tani: 1 to 3, Tanni: 1, 1/1000, 1/100)
    Public MirrFlag As Integer
    Public Tani As Integer
    Public Tanni As Double = 1

    ''ファイル
    Public DirName As String = ""
    Public NcFile As String = ""
    Public Ssr As System.IO.StreamReader
    Public Ssw As System.IO.StreamWriter

    ''ＮＣデータの線分 (1 to Dat3No)
    Public Dat3No As Integer
    Public dat3(100000) As Data3
    Public dat3N(100000) As Data3

    ''読み込んだＮＣデータの値 (NCO: G41/G42, NCD: D, NCS: S, NCF: F)
    Public NCO As Integer
    Public NCD As Integer
    Public NCS As Integer
    Public NCF As Integer
    Public G92Flag As Integer
    Public G92String As String = ""

    ''Tka62 の結果 (igx: G, M, F, D, S and flags; out: X, Y, Z, I, J, K, R)
    Public igx(20) As Integer
    Public out(10) As Double
    Public hpp(3) As Double
    Public Pmd(3) As Double
    Public az As Double
    Public bz As Double
    Public ncLen As Integer

    ''重ね書きの表示と色
    Public DispNC1 As Boolean
    Public DispNC2 As Boolean
    Public ColorNC1 As Color
    Public ColorNC2 As Color
End Module
