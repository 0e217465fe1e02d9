''' <summary>
''' The program's shared state, one field per thing.
''' </summary>
Friend NotInheritable Class AppState
    ''' <summary>
    ''' The debug tests set this before opening the main window and then expect its Debug menu to be
    ''' visible.
    ''' </summary>
    Public Shared nsDebugMode As Boolean
    Public Shared nsSplashForm As SplashForm
    Public Shared nsMainForm As MainForm
    Public Shared configROOT As String
    Public Shared configPATH As String
    Public Shared logPATH As String
    Public Shared incPATH As String
    Public Shared insPATH As String
    Public Shared nsFileToDBXML As String
    Public Shared nsFileToUserXML As String
    ''' <summary>
    ''' The loaded task database; TaskLogForm lists its Tasks, and FormTest puts a new one here
    ''' before each test.
    ''' </summary>
    Public Shared nsDBTask As New clsCLASSES.clsDATABASE
    Public Shared nsDBUser As New clsCLASSES.clsUSER
    Public Shared nsTaskListForm As TaskListForm
    Public Shared nsSelectedTask As String = String.Empty
    Public Shared nsDragNode As TaskNode
    Public Shared nsDropNode As TaskNode
    Public Shared nsTaskLevel As Integer
    Public Shared nsSearchCount As Integer
    Public Shared NodeCount As Integer
End Class
