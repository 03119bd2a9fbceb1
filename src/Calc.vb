' Holds program-wide state as public arrays, flags and numbers that any code in the project can
' read and write directly, since a module's members are shared. Private doubles serve only code
' inside this module, including its other partial parts. Arrays declared without a size stay
' Nothing until some code ReDims them, so indexing them earlier throws. A helper returns the
' running assembly's folder, ending in a separator.
Partial Module Calc
    Public dxdName() As String
    Public dxdX() As Double, dxdY() As Double  '导线点数组
    Public jdlc() As Double, jdx() As Double, jdy() As Double, jdto() As Double, jdtt() As Double, jdlo() As Double, jdlt() As Double, jdl() As Double, jdr() As Double
    Public slc() As Double, sx() As Double, sy() As Double, sn() As Double, sr() As Double, sh() As Double
    Public glc() As Double, bg() As Double, rg() As Double
    ''' <summary>
    ''' Each As Double here also types every unsized name before it in the list, so all of these are
    ''' Double arrays rather than Object.
    ''' </summary>
    Public clkz(), clky(), czk(), cjkz(), cjky(), cjp(), cklc() As Double, ck(), cf(), cu(), cz() As Double
    Public dlq(), dlz(), dlc() As Double
    Public tzk(), tzko(), tzkt(), tzks(), tzkf(), tzkv() As Double
    Public tzgo(), tzgt(), tzgs(), tzgf() As Double
    Public tzpo(), tzpt(), tzps(), tzpf(), tzpv() As Double
    Public tyk(), tyko(), tykt(), tyks(), tykf(), tykv() As Double
    Public tygo(), tygt(), tygs(), tygf() As Double
    Public typo(), typt(), typs(), typf(), typv() As Double
    Public wzk(), wzko(), wzkt(), wzks(), wzkf(), wzkv(), wzkx(), wzke(), wzkh(), wzkn(), wzkz() As Double
    Public wzgo(), wzgt(), wzgs(), wzgf(), wzgv(), wzgx(), wzge(), wzgh(), wzgn() As Double
    Public wzpo(), wzpt(), wzps(), wzpf(), wzpv(), wzpx(), wzpe(), wzph(), wzpn(), wzpz() As Double
    Public wyk(), wyko(), wykt(), wyks(), wykf(), wykv(), wykx(), wyke(), wykh(), wykn(), wykz() As Double
    Public wygo(), wygt(), wygs(), wygf(), wygv(), wygx(), wyge(), wygh(), wygn() As Double
    Public wypo(), wypt(), wyps(), wypf(), wypv(), wypx(), wype(), wyph(), wypn(), wypz() As Double
    ''' <summary>
    ''' Boolean fields left without an initializer start as False, the same value jxjs is given
    ''' explicitly below.
    ''' </summary>
    Public plo As Boolean, qxjg As Boolean, bAbout As Boolean, fyxj As Boolean, bDl As Boolean
    Public AppPath As String, openFileName As String
    Public cx As Double, cy As Double, plfylc As Double, jxjs As Boolean = False
    Public zplc As Double, zpgc As Double, zpkd As Double
    Public zpfwj As Double, sdzpcz As Double, sdzpdz As Double, zppt As Double, xdzpcz As Double, xdzpdz As Double, zpgd As Double
    Public twzy As Double, tftj As Integer, wftj As Integer
    Public bc As Double, lc As Double, jd As Double, jl As Double, dxdi As Integer, zbiii As Integer, sss As Integer, ccc As Integer, cgkdi As Integer, tzi As Integer, tyi As Integer, wzi As Integer, wyi As Integer, ddd As Integer
    Public fsPdqx As Double, cglxCalc As Integer, tempTfh As Integer, lstIndex As Integer
    Public tw As Double, cgc As Double, yz As Double
    ''' <summary>
    ''' These start at zero and are hidden from code outside this module.
    ''' </summary>
    Private yzkdo As Double, yzgdo As Double, yzpdo As Double, yzkdt As Double, yzgdt As Double, yzpdt As Double, yzkds As Double, yzgds As Double, yzpds As Double, yzkdf As Double, yzgdf As Double, yzpdf As Double, yzkdv As Double, yzgdv As Double, yzpdv As Double, yzkdx As Double, yzgdx As Double, yzpdx As Double, yzkde As Double, yzgde As Double, yzpde As Double, yzkdh As Double, yzgdh As Double, yzpdh As Double, yzkdn As Double, yzgdn As Double, yzpdn As Double
    Private yzkdz As Double, yzpdz As Double
    Public Function GetCurrentDirectory() As String
        Dim tempPathName As String
        ' Location names the running assembly file itself, so GetDirectoryName strips the file
        ' name and leaves only its folder.
        tempPathName = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        ' The separator is added only when missing, so callers can append a file name directly.
        ' For example, C:\app becomes C:\app\, while C:\app\ is returned unchanged.
        If Microsoft.VisualBasic.Right(tempPathName, 1) <> System.IO.Path.DirectorySeparatorChar Then tempPathName = tempPathName + System.IO.Path.DirectorySeparatorChar
        Return tempPathName
    End Function
    ''' <summary>
    ''' As a Const, this value is fixed at compile time and copied into every place that uses it.
    ''' </summary>
    Public Const a As Integer = 48
    Public x As Double, y As Double, n As Double, fx As Double, fy As Double, xi As Double, yi As Double

End Module
