''' <summary>
''' Starts the application, shows its main window and handles errors that nothing else catches. Main
''' calls Init first, turns on visual styles and registers the global handlers. It then checks for a
''' single instance; if that check fails, it warns and returns before any form or folder exists.
''' Otherwise it shows the splash form, builds the config, log, include and install paths under the
''' startup folder, and passes each path to EnsureDirectory. It then runs MainForm. Both exception
''' handlers write a timestamped report into an ErrorReportForm, show it modally and then exit.
''' </summary>
Public NotInheritable Class Program

    Private Shared Sub Init()
        AppState.nsDebugMode = False
    End Sub

    <STAThread()> _
    Friend Shared Sub Main()

        ' Init runs before any form is created, so the debug flag is already false when the splash
        ' and main forms start.
        Init()

        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(False)

        System.Windows.Forms.Application.DoEvents()

        'GLOBAL APPLICATION EXCEPTION HANDLERS
        AddHandler System.Windows.Forms.Application.ThreadException, New Threading.ThreadExceptionEventHandler(AddressOf Thread_ThreadException)
        ' The handlers are added before the splash and main forms are built, so a failure while
        ' constructing either form still reaches them. ThreadException covers exceptions on the
        ' Windows Forms UI thread, and UnhandledException covers exceptions raised anywhere else.
        AddHandler System.AppDomain.CurrentDomain.UnhandledException, New UnhandledExceptionEventHandler(AddressOf Thread_UnhandledException)
        ' Idle is raised each time the message queue empties, so a full garbage collection runs
        ' after almost every batch of UI messages.
        AddHandler System.Windows.Forms.Application.Idle, New EventHandler(AddressOf Thread_IdleGarbageMonitor)

        If Not AppUtilities.IsSingleInstance() Then

            MessageBox.Show("POTENTIALLY FATAL ISSUE " + vbCrLf + "POSSIBLY MISSING SYSTEM REQUIREMENTS [COMPONENT OBJECT MODEL]" + vbCrLf + "APPLICATION WILL EXIT IMMEDIATELY", AppUtilities.BuildHomeUrl(), MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Exit Sub

        End If


        AppState.nsSplashForm = New SplashForm()
        AppState.nsSplashForm.Show()


        AppState.configROOT = System.Windows.Forms.Application.StartupPath + "\client\"

        AppState.configPATH = AppState.configROOT + "\"

        ' The three subfolders hang off configROOT, which already ends in a backslash, so a
        ' startup path of C:\App gives C:\App\client\LOG\ for logPATH.
        AppState.logPATH = AppState.configROOT + "LOG\"
        AppState.incPATH = AppState.configROOT + "INC\"
        AppState.insPATH = AppState.configROOT + "INSTLS\"

        'MAKETHESEPATHS IF THEY DON'T EXIST
        AppUtilities.EnsureDirectory(AppState.configPATH)
        AppUtilities.EnsureDirectory(AppState.logPATH)
        AppUtilities.EnsureDirectory(AppState.incPATH)
        AppUtilities.EnsureDirectory(AppState.insPATH)

        AppState.nsMainForm = New MainForm()

        ' Blocks until the main form closes; only then does CleanUp run.
        System.Windows.Forms.Application.Run(AppState.nsMainForm)

        CleanUp()

    End Sub

    Private Shared Sub CleanUp()

        'CODE TO BE EXECUTED ON EXIT

    End Sub

    ''' <summary>
    ''' Once the report has been shown, Application.Exit closes the forms and Application.Run
    ''' returns. The user cannot continue past a UI-thread exception.
    ''' </summary>
    Private Shared Sub Thread_ThreadException(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        ' Handle the exception here.

        Dim strERR As String = String.Empty

        strERR = strERR + Date.Now.ToString() + Environment.NewLine

        strERR = strERR + "--------------------------------------------------------" + Environment.NewLine

        strERR = strERR + "Exception occurred: " + e.Exception.Message + Environment.NewLine

        strERR = strERR + "--------------------------------------------------------" + Environment.NewLine

        strERR = strERR + "Source: " + e.Exception.Source + Environment.NewLine

        strERR = strERR + "--------------------------------------------------------" + Environment.NewLine

        strERR = strERR + "Stacktrace: " + e.Exception.StackTrace + Environment.NewLine

        strERR = strERR + "--------------------------------------------------------" + Environment.NewLine


        Dim frmELOG As New ErrorReportForm()

        frmELOG.InfoText = "APPLICATION EXIT"

        frmELOG.DetailsText = strERR

        frmELOG.ShowDialog()

        System.Windows.Forms.Application.Exit()

    End Sub

    ''' <summary>
    ''' ExceptionObject is typed as Object, so ToString is used in place of Message, Source and
    ''' StackTrace. For an Exception, ToString already includes the type, the message and the stack
    ''' trace.
    ''' </summary>
    Private Shared Sub Thread_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        'DO SOMETHING WITH THE UNHANDLED EXCEPTIONS

        Dim strERR As String = String.Empty

        strERR = strERR + Date.Now.ToString() + Environment.NewLine

        strERR = strERR + "--------------------------------------------------------" + Environment.NewLine

        strERR = strERR + "Exception occurred: " + e.ExceptionObject.ToString() + Environment.NewLine

        strERR = strERR + "--------------------------------------------------------" + Environment.NewLine

        Dim frmELOG As New ErrorReportForm()

        frmELOG.InfoText = "APPLICATION EXIT"

        frmELOG.DetailsText = strERR

        frmELOG.ShowDialog()

        Application.Exit()

    End Sub

    ''' <summary>
    ''' This forces a full collection each time the application goes idle.
    ''' </summary>
    Private Shared Sub Thread_IdleGarbageMonitor(sender As Object, e As EventArgs)
        GC.Collect()
    End Sub


End Class
