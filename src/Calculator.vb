' Declares the calculator's main window as a Windows Forms form. Control fields are declared
' WithEvents, so handlers can attach to them with Handles clauses. A Main entry point starts the
' message loop on a new instance, and the constructor records a shared default instance before it
' builds the controls. Everything in the declarations region is per-instance state held in form
' fields rather than locals, so values persist between events on the same form. Numbers are kept
' in paired Double and Decimal fields, and fixed-size arrays limit how many data points, memory
' slots, tape lines and stack entries the form can hold.
Partial Friend Class Calculator
    Inherits System.Windows.Forms.Form

    Friend WithEvents SaveMemory As System.Windows.Forms.MenuItem
    Public WithEvents X2function As System.Windows.Forms.Button
    Public WithEvents mean As System.Windows.Forms.Button
    Public WithEvents Decimalplaces As System.Windows.Forms.TextBox
    Public WithEvents chkcurrency As System.Windows.Forms.Button
    Public WithEvents labelcmd As System.Windows.Forms.Button
    Public WithEvents OP As System.Windows.Forms.Button
    Friend WithEvents ebox As System.Windows.Forms.TextBox
    Public WithEvents CP As System.Windows.Forms.Button
    Public WithEvents constants As System.Windows.Forms.Button
    Public WithEvents percent As System.Windows.Forms.Button
    Public WithEvents trigfunction As System.Windows.Forms.Button
    Public WithEvents multipleregression As System.Windows.Forms.Button
    Public WithEvents trigonometry As System.Windows.Forms.Button
    Friend WithEvents About As System.Windows.Forms.MenuItem
    Public WithEvents trigback As System.Windows.Forms.Button
    Public WithEvents cnstadv As System.Windows.Forms.Button
    Public WithEvents conversionreverse As System.Windows.Forms.Button
    Public WithEvents ythpower As System.Windows.Forms.Button
    Public WithEvents cnstntreverse As System.Windows.Forms.Button
    Public WithEvents ConversionAdv As System.Windows.Forms.Button
    Public WithEvents konstant As System.Windows.Forms.Button
    Public WithEvents regression As System.Windows.Forms.Button
    Public WithEvents Interest As System.Windows.Forms.Button
    Public WithEvents Conversion As System.Windows.Forms.Button
    Public WithEvents selectMem As System.Windows.Forms.Button
    Public WithEvents memdown As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public MainMenu1 As System.Windows.Forms.MainMenu

    ''' <summary>
    ''' Shared across all instances; the constructor sets it once, to the first instance that
    ''' qualifies, and never replaces it afterwards.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Calculator
    ''' <summary>
    ''' When this is True at construction time, the new instance becomes the default without the
    ''' entry-point check. A Boolean field starts as False.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Windows Forms needs its UI thread in a single-threaded apartment for the clipboard, drag and
    ''' drop and the common dialogs.
    ''' </summary>
    <System.STAThread()> _
    Public Shared Sub Main()
        ' Run shows the form and blocks until that form closes, and Main then returns.
        Application.Run(New Calculator)
    End Sub
    Public Sub New()
        MyBase.New()
        ' Only the first instance to qualify is recorded. Later instances skip this block and
        ' leave the shared field as it is.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only on an explicit Dispose, when Disposing is True, and not
        ' during finalization, when those objects may already have been collected.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base Form cleanup runs in both cases, whatever the value of Disposing.
        MyBase.Dispose(Disposing)
    End Sub
#End Region

#Region "Declarations"
    ''' <summary>
    ''' A class-level Dim makes each field Private to this class. Numeric fields start at zero and
    ''' String fields at Nothing until they are assigned.
    ''' </summary>
    Dim stuump As Double
    Dim displaytext2 As String
    Dim goeror As Integer
    Dim togle As Integer
    Dim togled As Integer
    Dim togle2 As Integer
    Dim suppress As Integer
    Dim suppressed1 As Integer
    Dim scrollused As Integer
    Dim clicknumber As Integer
    Dim noexit As Integer
    Dim textlength As Integer
    Dim overlongsshown As Integer
    Dim tapewidth As Integer
    Dim equalsign As Integer
    Dim spacer As String = ""
    Dim overlongs As Integer
    Dim sendover As Integer
    ''' <summary>
    ''' These helper forms are built from field initializers, which run after MyBase.New and before
    ''' the constructor's own statements. Each Calculator instance therefore creates its own helper
    ''' forms before InitializeComponent.
    ''' </summary>
    Dim EULA1 As EULA = New EULA()
    Dim aboutform3 As AboutForm2 = New AboutForm2()
    Dim instruct1 As Instruct = New Instruct()
    Dim helpbox1 As Helpbox = New Helpbox()
    Dim checker As Double
    Dim checkerstring As String
    Dim response As Integer
    Dim answer As Short
    Dim PTitem As String
    Dim PTlength As Short
    Dim lefttext As String
    Dim righttext As String
    Dim myfile As String
    Dim savver As String
    Dim stump As String
    Dim store As String
    Dim spaces As String
    Dim opsymbol As String
    Dim searchtext As String
    Dim letter As String
    Dim rrr As Short
    Dim findletter As Short
    Dim findposition As Short
    Dim finall As Short
    Dim initiall As Short
    Dim length As Short
    Dim topp As Integer
    Dim choosename As Short
    Dim callanswer1 As Short
    Dim callanswer2 As Short
    Dim callanswer3 As Short
    Dim cllnswr As Short
    Dim callanswer As Short
    Dim sumXtimesY As Double
    Dim goregression As Short
    Dim k As Short
    Dim j As Short
    Dim i As Integer
    Dim note As String
    Dim rgon As Short
    Dim replay As Short
    Dim replay2 As Short
    Dim random As Short
    Dim m As Short
    Dim dmsplacesset As Short
    Dim showdata As Short
    Dim lockout As Short
    Dim blocker As Short
    Dim degrees As Double
    Dim fractionaldegrees As Double
    Dim minutes As Double
    Dim fractionalminutes As Double
    Dim seconds As Double
    Dim fractionalseconds As Double
    Dim sumX1val As Double
    Dim sumX2val As Double
    Dim sumY2val As Double
    Dim x1bar As Double
    Dim x2bar As Double
    Dim y2bar As Double
    Dim sumX1sqrd As Double
    Dim sumX2sqrd As Double
    Dim sumX1timesY As Double
    Dim sumX2timesY As Double
    Dim sumX1timesX2 As Double
    Dim sumY2sqrd As Double
    Dim stderr As Double
    Dim MulCoefDeterm As Double
    Dim b1 As Double
    Dim b2 As Double
    Dim a2 As Double
    Dim X1 As Double
    Dim lastindex As Short
    ''' <summary>
    ''' The VB bound is the highest index, so each data array here and meandata holds 1006 elements,
    ''' indexes 0 to 1005. Index 1006 throws IndexOutOfRangeException.
    ''' </summary>
    Dim Xinput(1005) As String
    Dim XXinput As String
    Dim Yinput(1005) As String
    Dim YYinput As String
    Dim X1input(1005) As String
    Dim XX1input As String
    Dim X2input(1005) As String
    Dim XX2input As String
    Dim Y2input(1005) As String
    Dim YY2input As String
    Dim meandata(1005) As Double
    ''' <summary>
    ''' Single carries only about seven significant digits, fewer than the Double fields around it.
    ''' </summary>
    Dim nn As Single
    ''' <summary>
    ''' A Short holds -32768 to 32767, which easily covers counts up to the 1006 slots in the data
    ''' arrays.
    ''' </summary>
    Dim n As Short
    Dim n1 As Short
    Dim n2 As Short
    Dim keptfirstnumber As Double
    ''' <summary>
    ''' The Decimal twin keeps 28 to 29 significant digits in base ten. For example, 0.1 + 0.2 gives
    ''' exactly 0.3 in Decimal but 0.30000000000000004 in Double.
    ''' </summary>
    Dim keptfirstnumberc As Decimal
    Dim closekonstant As Short
    Dim triganswer As Double
    Dim nxtvariable As Double
    Dim v As Double
    Dim u As Double
    Dim eee As Double
    Dim samplevariance As Double
    Dim samplestddev As Double
    Dim samplestats As String
    Dim eed As Double
    Dim eef As Double
    Dim degback As Short
    Dim decimalcount As Short
    Dim digitcount As Short
    Dim firstnumber As Double
    Dim firstnumbersquared As Double
    Dim secondnumber As Double
    Dim DT As Double
    ''' <summary>
    ''' These Decimal operands mirror firstnumber and secondnumber. Each type has its own rounding
    ''' behaviour, so the two pairs can differ in the last digits.
    ''' </summary>
    Dim firstnumberc As Decimal
    Dim secondnumberc As Decimal
    Dim answerc As Decimal
    Dim operationexecute As Short
    Dim operation As String
    Dim operationhold As String
    Dim eror As Short
    Dim finished As Short
    Dim opec As Short
    Dim listrow As Short
    Dim runningtotal As Short
    Dim runtotal As Short
    Dim runningtotalp As Short
    Dim follower As Short
    ''' <summary>
    ''' A bound of 10 gives eleven memory strings, indexes 0 to 10.
    ''' </summary>
    Dim memory(10) As String
    Dim memmory As Double
    Dim peat As Short
    ''' <summary>
    ''' The bound of 10000 gives 10001 tape entries, indexes 0 to 10000. Every one of those indexes
    ''' fits in the Short counters declared here.
    ''' </summary>
    Dim tapelist(10000) As String
    Dim meanvalue As Double
    Dim rms As Double
    Dim sumdeviations As Double
    Dim variance As Double
    Dim stddev As Double
    Dim rw As Integer
    Dim directed As Short
    Dim closepar As Short
    Dim closepare As Short
    Dim pplace As Short
    Dim opp As Short
    Dim memset As Short
    Dim getmean As Short
    Dim meancount As Short
    Dim tapeback As String
    Dim scrll As Short
    Dim dcount As Short
    Dim openforinterest As Short
    Dim memread As Short
    Dim memred As String
    Dim front As String
    Dim parkeddigitcount As Short
    Dim ythpwr As Short
    Dim percentmode As Short
    Dim principle As Decimal
    Dim principal As Decimal
    Dim rate As Decimal
    Dim intervals As Decimal
    Dim degree As String
    Dim ff As Short
    Dim runner As String
    Dim runner2 As String
    Dim runnervalue As String
    Dim decplace As Short
    Dim pii As Short
    Dim preprint As Short
    Dim konstanttrap As Short
    Dim standarderror As Double
    Dim sumDevsY As Double
    Dim computed As Short
    Dim oppar As Short
    ''' <summary>
    ''' Each of the six stack arrays has bound 20, so 21 slots with indexes 0 to 20. Index 21 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim stack(20) As Double
    Dim stackrt(20) As Short
    Dim stackop(20) As String
    Dim stackfirst(20) As Double
    Dim stacksecond(20) As Double
    Dim stackdigitcount(20) As Short
    Dim stackpost As Short
    Dim nudge As Short
    Dim x As Double
    Dim y As Double
    Dim a As Double
    Dim b As Double
    Dim intercepttext As String
    Dim figuretext As String
    Dim corCOEF As Double
    Dim coefdeterm As Double
    Dim coefdeterm2 As Double
    Dim sumXval As Double
    Dim sumXsqrd As Double
    Dim sumYsqrd As Double
    Dim sumXtimes As Double
    Dim sumYval As Double
    Dim xbar As Double
    Dim ybar As Double
    Dim Xbarsqrd As Double
#End Region

End Class
