' Holds the state and start-up logic of a license activation window built on a DevExpress
' XtraForm. When an instance is created, VB first runs the field initializers: it computes a
' hardware key through IntelliLock's HardwareIdProvider, creates the helper objects, and fills a
' large string array with one StringLookup call per entry. The constructor body then marks the
' activation window as open in the shared LicenseCodes state and turns off Windows Forms
' cross-thread checking. After that it builds the designer UI, applies the shared icon, and starts
' a background STA thread that runs GetTheList. Because VB runs every field initializer before the
' first statement of Sub New, all fields are populated before that thread starts. This holds even
' for fields declared textually after the constructor, such as TheList.
Imports DevExpress.XtraEditors
Imports IntelliLock.Licensing
Imports System.Management
Imports System.Security.Cryptography
Imports System.Text
Imports System.Web
Imports System.Web.Services
Imports System.ComponentModel
Imports FENTEDOR.BaseTools.AllFunctions

Partial Public Class frmActivate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Computed once per form instance, when the instance is constructed. The six Boolean arguments
    ''' are passed to IntelliLock's GetHardwareID, and the value it returns depends on them.
    ''' Changing any flag can therefore produce a different key for the same machine.
    ''' </summary>
    Private HardwareKey As String = HardwareIdProvider.GetHardwareID(True, False, True, True, False, False)

    ''' <summary>
    ''' Created fresh for each form instance as part of field initialization, before the constructor
    ''' body runs.
    ''' </summary>
    Private mstech As New MSTechSecurityEngine

    ''' <summary>
    ''' Resolved through StringLookup by its numeric key when the form is constructed. It is not
    ''' re-read later, so the value is fixed for the lifetime of this instance.
    ''' </summary>
    Private sender_host As String = StringLookup.GetString(19042)

    ''' <summary>
    ''' A new Offers object is created for every form instance, so nothing held here is shared
    ''' between two activation windows.
    ''' </summary>
    Private Offers As New Offers

    ''' <summary>
    ''' Starts False for each new instance. It is an instance field, so a second window opened later
    ''' begins with its own False value.
    ''' </summary>
    Private Form_Shown As Boolean = False
    ''' <summary>
    ''' Starts at zero for every new instance of the form.
    ''' </summary>
    Private DefaultEdition As Integer = 0

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it do not hit a null
    ''' reference before something assigns it.
    ''' </summary>
    Private ExeName As String = ""
    ''' <summary>
    ''' Starts at the None member of LicenseCodes.ActivationResults. Any code reading it before it
    ''' is assigned sees that member.
    ''' </summary>
    Private ActivationResult As LicenseCodes.ActivationResults = LicenseCodes.ActivationResults.None
    ''' <summary>
    ''' Assigning Nothing gives null if ActivationError is a class, or a value with all fields
    ''' defaulted if it is a structure. Code reading this field should follow whichever of those
    ''' applies to that type.
    ''' </summary>
    Private ErrorInfo As LicenseCodes.ActivationError = Nothing


    ''' <summary>
    ''' By the time this body runs, the implicit XtraForm base constructor has completed and every
    ''' field initializer in the class has executed. That includes the hardware key lookup and the
    ''' full TheList array.
    ''' </summary>
    Sub New()
        ' Set before InitializeComponent and before the thread is started, so the shared flag
        ' already reads True while the designer code is still running.
        LicenseCodes.IsActivationWindowOpen = True
        ' This is a shared property, so it switches off the check for every control in the
        ' process, not just this form. With it False, Windows Forms no longer raises
        ' InvalidOperationException when a control is accessed from a thread other than the one
        ' that created it. The access itself still runs on that other thread.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        ' This call is required by the designer.
        InitializeComponent()
        ' Assigned after InitializeComponent, so this icon replaces any icon the designer code may
        ' have set. Moving this line above InitializeComponent would let the designer value win.
        Icon = LicenseCodes.SoftwareIcon

        ' The thread delegate points at GetTheList on this instance. That method therefore runs
        ' with the fields already initialized, TheList included.
        Dim my_thread As New System.Threading.Thread(AddressOf GetTheList)
        ' The apartment state must be set before Start. Calling SetApartmentState on a thread that
        ' has already started throws, so this line has to stay ahead of the Start call.
        my_thread.SetApartmentState(System.Threading.ApartmentState.STA)
        ' As a background thread it does not keep the process alive. Once all foreground threads
        ' end, the runtime stops it, whether or not GetTheList has finished.
        my_thread.IsBackground = True
        ' Start returns at once, and the constructor does not wait for the thread. The form can be
        ' shown while GetTheList is still running.
        my_thread.Start()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Each element comes from a separate StringLookup.GetString call with its own numeric key, and
    ''' the keys rise steadily from start to end. Building the array therefore makes one lookup per
    ''' entry, several hundred in all, every time a form instance is constructed, before the
    ''' constructor body runs. Position follows source order, so inserting an entry anywhere but the
    ''' end shifts the index of every later entry. The array is sized by its initializer; adding or
    ''' removing items means editing this list.
    ''' </summary>
    Private TheList() As String = {
        StringLookup.GetString(19058), StringLookup.GetString(19076), StringLookup.GetString(19096), StringLookup.GetString(19116), StringLookup.GetString(19156), StringLookup.GetString(19192), StringLookup.GetString(19214), StringLookup.GetString(19246),
        StringLookup.GetString(19264), StringLookup.GetString(19300), StringLookup.GetString(19320), StringLookup.GetString(19354), StringLookup.GetString(19378), StringLookup.GetString(19414), StringLookup.GetString(19438), StringLookup.GetString(19472),
        StringLookup.GetString(19504), StringLookup.GetString(19532), StringLookup.GetString(19566), StringLookup.GetString(19600), StringLookup.GetString(19620), StringLookup.GetString(19642), StringLookup.GetString(19660), StringLookup.GetString(19680),
        StringLookup.GetString(19708), StringLookup.GetString(19736), StringLookup.GetString(19764), StringLookup.GetString(19786), StringLookup.GetString(19828), StringLookup.GetString(19856), StringLookup.GetString(19886), StringLookup.GetString(19914),
        StringLookup.GetString(19942), StringLookup.GetString(19966), StringLookup.GetString(19992), StringLookup.GetString(20026), StringLookup.GetString(20052), StringLookup.GetString(20098), StringLookup.GetString(20120), StringLookup.GetString(20152),
        StringLookup.GetString(20180), StringLookup.GetString(20210), StringLookup.GetString(20238), StringLookup.GetString(20270), StringLookup.GetString(20298), StringLookup.GetString(20336), StringLookup.GetString(20362), StringLookup.GetString(20388),
        StringLookup.GetString(20406), StringLookup.GetString(20430), StringLookup.GetString(20460), StringLookup.GetString(20488), StringLookup.GetString(20510), StringLookup.GetString(20540), StringLookup.GetString(20568), StringLookup.GetString(20586),
        StringLookup.GetString(20618), StringLookup.GetString(20654), StringLookup.GetString(20672), StringLookup.GetString(20686), StringLookup.GetString(20710), StringLookup.GetString(20738), StringLookup.GetString(20754), StringLookup.GetString(20786),
        StringLookup.GetString(20818), StringLookup.GetString(20844), StringLookup.GetString(20884), StringLookup.GetString(20912), StringLookup.GetString(20946), StringLookup.GetString(20972), StringLookup.GetString(20994), StringLookup.GetString(21016),
        StringLookup.GetString(21048), StringLookup.GetString(21072), StringLookup.GetString(21104), StringLookup.GetString(21152), StringLookup.GetString(21180), StringLookup.GetString(21198), StringLookup.GetString(21218), StringLookup.GetString(21234),
        StringLookup.GetString(21264), StringLookup.GetString(21296), StringLookup.GetString(21320), StringLookup.GetString(21346), StringLookup.GetString(21380), StringLookup.GetString(21408), StringLookup.GetString(21432), StringLookup.GetString(21454),
        StringLookup.GetString(21484), StringLookup.GetString(21518), StringLookup.GetString(21538), StringLookup.GetString(21582), StringLookup.GetString(21610), StringLookup.GetString(21656), StringLookup.GetString(21716), StringLookup.GetString(21758),
        StringLookup.GetString(21782), StringLookup.GetString(21816), StringLookup.GetString(21842), StringLookup.GetString(21866), StringLookup.GetString(21892), StringLookup.GetString(21918), StringLookup.GetString(21956), StringLookup.GetString(21978),
        StringLookup.GetString(22012), StringLookup.GetString(22046), StringLookup.GetString(22078), StringLookup.GetString(22102), StringLookup.GetString(22126), StringLookup.GetString(22150), StringLookup.GetString(22188), StringLookup.GetString(22218),
        StringLookup.GetString(22242), StringLookup.GetString(22274), StringLookup.GetString(22298), StringLookup.GetString(22326), StringLookup.GetString(22356), StringLookup.GetString(22390), StringLookup.GetString(22432), StringLookup.GetString(22474),
        StringLookup.GetString(22510), StringLookup.GetString(22558), StringLookup.GetString(22586), StringLookup.GetString(22614), StringLookup.GetString(22648), StringLookup.GetString(22676), StringLookup.GetString(22706), StringLookup.GetString(22726),
        StringLookup.GetString(22746), StringLookup.GetString(22764), StringLookup.GetString(22792), StringLookup.GetString(22814), StringLookup.GetString(22848), StringLookup.GetString(22880), StringLookup.GetString(22908), StringLookup.GetString(22938),
        StringLookup.GetString(22980), StringLookup.GetString(23016), StringLookup.GetString(23048), StringLookup.GetString(23084), StringLookup.GetString(23112), StringLookup.GetString(23138), StringLookup.GetString(23164), StringLookup.GetString(23192),
        StringLookup.GetString(23232), StringLookup.GetString(23264), StringLookup.GetString(23292), StringLookup.GetString(23310), StringLookup.GetString(23342), StringLookup.GetString(23404), StringLookup.GetString(23430), StringLookup.GetString(23462),
        StringLookup.GetString(23488), StringLookup.GetString(23520), StringLookup.GetString(23548), StringLookup.GetString(23604), StringLookup.GetString(23634), StringLookup.GetString(23656), StringLookup.GetString(23686), StringLookup.GetString(23712),
        StringLookup.GetString(23738), StringLookup.GetString(23782), StringLookup.GetString(23812), StringLookup.GetString(23844), StringLookup.GetString(23860), StringLookup.GetString(23884), StringLookup.GetString(23920), StringLookup.GetString(23956),
        StringLookup.GetString(23994), StringLookup.GetString(24032), StringLookup.GetString(24068), StringLookup.GetString(24108), StringLookup.GetString(24146), StringLookup.GetString(24184), StringLookup.GetString(24232), StringLookup.GetString(24254),
        StringLookup.GetString(24290), StringLookup.GetString(24316), StringLookup.GetString(24344), StringLookup.GetString(24362), StringLookup.GetString(24388), StringLookup.GetString(24410), StringLookup.GetString(24436), StringLookup.GetString(24464),
        StringLookup.GetString(24490), StringLookup.GetString(24526), StringLookup.GetString(24552), StringLookup.GetString(24572), StringLookup.GetString(24592), StringLookup.GetString(24624), StringLookup.GetString(24656), StringLookup.GetString(24688),
        StringLookup.GetString(24718), StringLookup.GetString(24752), StringLookup.GetString(24768), StringLookup.GetString(24796), StringLookup.GetString(24814), StringLookup.GetString(24840), StringLookup.GetString(24870), StringLookup.GetString(24896),
        StringLookup.GetString(24922), StringLookup.GetString(24944), StringLookup.GetString(24976), StringLookup.GetString(25012), StringLookup.GetString(25038), StringLookup.GetString(25062), StringLookup.GetString(25090), StringLookup.GetString(25118),
        StringLookup.GetString(25152), StringLookup.GetString(25174), StringLookup.GetString(25200), StringLookup.GetString(25228), StringLookup.GetString(25254), StringLookup.GetString(25294), StringLookup.GetString(25316), StringLookup.GetString(25348),
        StringLookup.GetString(25378), StringLookup.GetString(25406), StringLookup.GetString(25432), StringLookup.GetString(25460), StringLookup.GetString(25488), StringLookup.GetString(25516), StringLookup.GetString(25536), StringLookup.GetString(25558),
        StringLookup.GetString(25578), StringLookup.GetString(25594), StringLookup.GetString(25628), StringLookup.GetString(25668), StringLookup.GetString(25686), StringLookup.GetString(25726), StringLookup.GetString(25750), StringLookup.GetString(25772),
        StringLookup.GetString(25794), StringLookup.GetString(25822), StringLookup.GetString(25848), StringLookup.GetString(25878), StringLookup.GetString(25904), StringLookup.GetString(25936), StringLookup.GetString(25968), StringLookup.GetString(25994),
        StringLookup.GetString(26024), StringLookup.GetString(26046), StringLookup.GetString(26072), StringLookup.GetString(26098), StringLookup.GetString(26126), StringLookup.GetString(26158), StringLookup.GetString(26180), StringLookup.GetString(26214),
        StringLookup.GetString(26254), StringLookup.GetString(26282), StringLookup.GetString(26310), StringLookup.GetString(26342), StringLookup.GetString(26374), StringLookup.GetString(26406), StringLookup.GetString(26438), StringLookup.GetString(26472),
        StringLookup.GetString(26510), StringLookup.GetString(26544), StringLookup.GetString(26566), StringLookup.GetString(26594), StringLookup.GetString(26628), StringLookup.GetString(26656), StringLookup.GetString(26680), StringLookup.GetString(26710),
        StringLookup.GetString(26738), StringLookup.GetString(26764), StringLookup.GetString(26792), StringLookup.GetString(26820), StringLookup.GetString(26850), StringLookup.GetString(26880), StringLookup.GetString(26912), StringLookup.GetString(26942),
        StringLookup.GetString(26968), StringLookup.GetString(27000), StringLookup.GetString(27030), StringLookup.GetString(27054), StringLookup.GetString(27076), StringLookup.GetString(27106), StringLookup.GetString(27144), StringLookup.GetString(27174),
        StringLookup.GetString(27190), StringLookup.GetString(27216), StringLookup.GetString(27254), StringLookup.GetString(27282), StringLookup.GetString(27318), StringLookup.GetString(27348), StringLookup.GetString(27404), StringLookup.GetString(27434),
        StringLookup.GetString(27470), StringLookup.GetString(27508), StringLookup.GetString(27540), StringLookup.GetString(27570), StringLookup.GetString(27606), StringLookup.GetString(27630), StringLookup.GetString(27654), StringLookup.GetString(27684),
        StringLookup.GetString(27720), StringLookup.GetString(27750), StringLookup.GetString(27776), StringLookup.GetString(27808), StringLookup.GetString(27848), StringLookup.GetString(27870), StringLookup.GetString(27904), StringLookup.GetString(27936),
        StringLookup.GetString(27970), StringLookup.GetString(27994), StringLookup.GetString(28026), StringLookup.GetString(28048), StringLookup.GetString(28076), StringLookup.GetString(28106), StringLookup.GetString(28134), StringLookup.GetString(28162),
        StringLookup.GetString(28190), StringLookup.GetString(28216), StringLookup.GetString(28244), StringLookup.GetString(28262), StringLookup.GetString(28286), StringLookup.GetString(28322), StringLookup.GetString(28344), StringLookup.GetString(28372),
        StringLookup.GetString(28402), StringLookup.GetString(28446), StringLookup.GetString(28474), StringLookup.GetString(28498), StringLookup.GetString(28526), StringLookup.GetString(28558), StringLookup.GetString(28596), StringLookup.GetString(28622),
        StringLookup.GetString(28652), StringLookup.GetString(28684), StringLookup.GetString(28708), StringLookup.GetString(28740), StringLookup.GetString(28764), StringLookup.GetString(28796), StringLookup.GetString(28830), StringLookup.GetString(28862),
        StringLookup.GetString(28900), StringLookup.GetString(28922), StringLookup.GetString(28944), StringLookup.GetString(28988), StringLookup.GetString(29020), StringLookup.GetString(29038), StringLookup.GetString(29062), StringLookup.GetString(29096),
        StringLookup.GetString(29144), StringLookup.GetString(29166), StringLookup.GetString(29192), StringLookup.GetString(29224), StringLookup.GetString(29260), StringLookup.GetString(29282), StringLookup.GetString(29310), StringLookup.GetString(29336),
        StringLookup.GetString(29372), StringLookup.GetString(29400), StringLookup.GetString(29422), StringLookup.GetString(29484), StringLookup.GetString(29500), StringLookup.GetString(29532), StringLookup.GetString(29550), StringLookup.GetString(29586),
        StringLookup.GetString(29620), StringLookup.GetString(29642), StringLookup.GetString(29670), StringLookup.GetString(29708), StringLookup.GetString(29730), StringLookup.GetString(29752), StringLookup.GetString(29774), StringLookup.GetString(29796),
        StringLookup.GetString(29816), StringLookup.GetString(29846), StringLookup.GetString(29878), StringLookup.GetString(29912), StringLookup.GetString(29942), StringLookup.GetString(29978), StringLookup.GetString(30006), StringLookup.GetString(30042),
        StringLookup.GetString(30074), StringLookup.GetString(30108), StringLookup.GetString(30166), StringLookup.GetString(30200), StringLookup.GetString(30234), StringLookup.GetString(30268), StringLookup.GetString(30298), StringLookup.GetString(30324),
        StringLookup.GetString(30350), StringLookup.GetString(30384), StringLookup.GetString(30414), StringLookup.GetString(30440), StringLookup.GetString(30474), StringLookup.GetString(30522), StringLookup.GetString(30550), StringLookup.GetString(30578),
        StringLookup.GetString(30608), StringLookup.GetString(30638), StringLookup.GetString(30670), StringLookup.GetString(30698), StringLookup.GetString(30724), StringLookup.GetString(30752), StringLookup.GetString(30784), StringLookup.GetString(30814),
        StringLookup.GetString(30844), StringLookup.GetString(30864), StringLookup.GetString(30888), StringLookup.GetString(30920), StringLookup.GetString(30946), StringLookup.GetString(30970), StringLookup.GetString(30994), StringLookup.GetString(31026),
        StringLookup.GetString(31058), StringLookup.GetString(31084), StringLookup.GetString(31124), StringLookup.GetString(31156), StringLookup.GetString(31188), StringLookup.GetString(31220), StringLookup.GetString(31246), StringLookup.GetString(31270),
        StringLookup.GetString(31296), StringLookup.GetString(31328), StringLookup.GetString(31358), StringLookup.GetString(31390), StringLookup.GetString(31416), StringLookup.GetString(31450), StringLookup.GetString(31484), StringLookup.GetString(31518),
        StringLookup.GetString(31554), StringLookup.GetString(31594), StringLookup.GetString(31622), StringLookup.GetString(31648), StringLookup.GetString(31668), StringLookup.GetString(31698), StringLookup.GetString(31726), StringLookup.GetString(31758),
        StringLookup.GetString(31786), StringLookup.GetString(31818), StringLookup.GetString(31848), StringLookup.GetString(31874), StringLookup.GetString(31902), StringLookup.GetString(31930), StringLookup.GetString(31966), StringLookup.GetString(32006),
        StringLookup.GetString(32038), StringLookup.GetString(32068), StringLookup.GetString(32102), StringLookup.GetString(32132), StringLookup.GetString(32164), StringLookup.GetString(32190), StringLookup.GetString(32218), StringLookup.GetString(32244),
        StringLookup.GetString(32274), StringLookup.GetString(32302), StringLookup.GetString(32334), StringLookup.GetString(32368), StringLookup.GetString(32398), StringLookup.GetString(32428), StringLookup.GetString(32462), StringLookup.GetString(32492),
        StringLookup.GetString(32518), StringLookup.GetString(32554), StringLookup.GetString(32586), StringLookup.GetString(32616), StringLookup.GetString(32644), StringLookup.GetString(32684), StringLookup.GetString(32734), StringLookup.GetString(32774),
        StringLookup.GetString(32826), StringLookup.GetString(32852), StringLookup.GetString(32888), StringLookup.GetString(32904), StringLookup.GetString(32942), StringLookup.GetString(32994), StringLookup.GetString(33022), StringLookup.GetString(33076),
        StringLookup.GetString(33100), StringLookup.GetString(33124), StringLookup.GetString(33144), StringLookup.GetString(33178), StringLookup.GetString(33204), StringLookup.GetString(33236), StringLookup.GetString(33270), StringLookup.GetString(33300),
        StringLookup.GetString(33332), StringLookup.GetString(33362), StringLookup.GetString(33392), StringLookup.GetString(33424), StringLookup.GetString(33454), StringLookup.GetString(33482), StringLookup.GetString(33512), StringLookup.GetString(33540),
        StringLookup.GetString(33568), StringLookup.GetString(33598), StringLookup.GetString(33628), StringLookup.GetString(33660), StringLookup.GetString(33688), StringLookup.GetString(33722), StringLookup.GetString(33748), StringLookup.GetString(33770),
        StringLookup.GetString(33798), StringLookup.GetString(33820), StringLookup.GetString(33842), StringLookup.GetString(33856), StringLookup.GetString(33884), StringLookup.GetString(33922), StringLookup.GetString(33948), StringLookup.GetString(33980),
        StringLookup.GetString(33996), StringLookup.GetString(34024), StringLookup.GetString(34046), StringLookup.GetString(34090), StringLookup.GetString(34116), StringLookup.GetString(34154), StringLookup.GetString(34192), StringLookup.GetString(34230),
        StringLookup.GetString(34266), StringLookup.GetString(34300), StringLookup.GetString(34332), StringLookup.GetString(34368), StringLookup.GetString(34402), StringLookup.GetString(34436), StringLookup.GetString(34456), StringLookup.GetString(34480),
        StringLookup.GetString(34522), StringLookup.GetString(34566), StringLookup.GetString(34598), StringLookup.GetString(34628), StringLookup.GetString(34660), StringLookup.GetString(34700), StringLookup.GetString(34722), StringLookup.GetString(34742),
        StringLookup.GetString(34766), StringLookup.GetString(34790), StringLookup.GetString(34812), StringLookup.GetString(34836), StringLookup.GetString(34856), StringLookup.GetString(34872), StringLookup.GetString(34902), StringLookup.GetString(34928),
        StringLookup.GetString(34952), StringLookup.GetString(34978), StringLookup.GetString(35010), StringLookup.GetString(35034), StringLookup.GetString(35052), StringLookup.GetString(35068), StringLookup.GetString(35100), StringLookup.GetString(35140),
        StringLookup.GetString(35172), StringLookup.GetString(35198), StringLookup.GetString(35220), StringLookup.GetString(35246), StringLookup.GetString(35280), StringLookup.GetString(35306), StringLookup.GetString(35332), StringLookup.GetString(35358),
        StringLookup.GetString(35380), StringLookup.GetString(35410), StringLookup.GetString(35434), StringLookup.GetString(35462), StringLookup.GetString(35492), StringLookup.GetString(35518), StringLookup.GetString(35538), StringLookup.GetString(35564),
        StringLookup.GetString(35588), StringLookup.GetString(35628), StringLookup.GetString(35652), StringLookup.GetString(35676), StringLookup.GetString(35702), StringLookup.GetString(35730), StringLookup.GetString(35744), StringLookup.GetString(35770),
        StringLookup.GetString(35788), StringLookup.GetString(35808), StringLookup.GetString(35822), StringLookup.GetString(35842), StringLookup.GetString(35860), StringLookup.GetString(35884), StringLookup.GetString(35898)}

End Class
