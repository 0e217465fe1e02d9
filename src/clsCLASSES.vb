''' <summary>
''' Nested data classes: a simple integer holder and XML-serializable records for a database of
''' tasks and a user's tree-node states. clsDATABASE owns a list of clsTASK, and clsUSER owns a list
''' of clsNODETV. Both lists are exposed as properties and added to through public wrapper methods.
''' Each record's constructor assigns a fresh uppercase GUID string as its ID. When XmlSerializer
''' deserializes, it calls the parameterless constructor first, then replaces that ID with the
''' stored value.
''' </summary>
Public NotInheritable Class clsCLASSES
    Public NotInheritable Class Counter
        Private TaskNBR As Integer

        Public Function GetValue() As Integer
            Return TaskNBR
        End Function
        Public Sub SetValue(ByVal s As Integer)
            TaskNBR = s
        End Sub
    End Class

    <Serializable()> _
 <System.Xml.Serialization.XmlRoot("DataBase")> _
    Public Class clsDATABASE
        Public Sub New()
            ID = Guid.NewGuid.ToString.ToUpper
            Name = String.Empty
            ' Version is stamped from the running assembly when the object is built, so a newly
            ' created database records the current program version.
            Version = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
            ' The list is created here so TaskAdd and TaskDel work on a new instance without null
            ' checks.
            Tasks = New System.Collections.Generic.List(Of clsTASK)
            Tasks.Clear()
        End Sub
        Public Property ID As String
        Public Property Name As String
        Public Property Version As String
        <System.Xml.Serialization.XmlArrayItem("Task")> _
        <System.Xml.Serialization.XmlArray("Tasks")> _
        Public Property Tasks As System.Collections.Generic.List(Of clsTASK)
        ''' <summary>
        ''' No duplicate check is made, so the same task or ID can be added twice.
        ''' </summary>
        Public Sub TaskAdd(T As clsTASK)
            AddTask(T)
        End Sub
        Private Sub AddTask(ByVal t As clsTASK)
            Tasks.Add(t)
        End Sub

        Public Sub TaskDel(ByVal ID As String)
            RemoveTask(ID)
        End Sub
        ''' <summary>
        ''' Only the first task whose ID matches exactly, case-sensitively, is removed; if nothing
        ''' matches, the list is unchanged.
        ''' </summary>
        Private Sub RemoveTask(ByVal taskID As String)
            For Each tmp As clsTASK In Tasks
                If tmp.ID = taskID Then
                    Tasks.Remove(tmp)
                    ' Leaving right after Remove matters, because continuing the For Each over a
                    ' modified list would throw.
                    Exit Sub
                End If
            Next
        End Sub

    End Class

    <Serializable()> _
 <System.Xml.Serialization.XmlRoot("Node")> _
    Public Class clsNODETV
        ''' <summary>
        ''' XmlSerializer requires this parameterless constructor.
        ''' </summary>
        Public Sub New()
        End Sub
        Public Sub New(ByVal id As String, ByVal expanded As Integer)
            Me.ID = id
            Me.Expanded = expanded
        End Sub
        Public Property ID As String
        Public Property Expanded As Integer
    End Class
    <Serializable()> _
<System.Xml.Serialization.XmlRoot("Task")> _
    Public Class clsTASK
        Public Sub New()
            ID = Guid.NewGuid.ToString.ToUpper
            Predecessor = String.Empty
            Subject = String.Empty
            ' Priority 0 equals PNSI.PRIORITY.NORMAL; the property is a plain Integer, so values
            ' outside -1..1 are not rejected.
            Priority = 0
            Progress = 0
        End Sub
        Public Property ID As String
        Public Property Predecessor As String
        Public Property Subject As String
        Public Property Priority As Integer
        Public Property Progress As Integer

        Public NotInheritable Class PNSI
            Public Enum PRIORITY
                LOW = -1
                NORMAL = 0
                HIGH = 1
            End Enum
        End Class

    End Class
    <Serializable()> _
<System.Xml.Serialization.XmlRoot("User")> _
    Public Class clsUSER
        Public Sub New()

            ID = Guid.NewGuid.ToString.ToUpper

            TVPosition = String.Empty
            Nodes = New System.Collections.Generic.List(Of clsNODETV)
            Nodes.Clear()

        End Sub
        Public Property ID As String

        <System.Xml.Serialization.XmlArray("Nodes")> _
        <System.Xml.Serialization.XmlArrayItem("Node")> _
        Public Property Nodes As System.Collections.Generic.List(Of clsNODETV)
        Public Property TVPosition As String


        ''' <summary>
        ''' Nodes are appended without checking for an existing entry with the same ID.
        ''' </summary>
        Private Sub AddNode(ByVal s As clsNODETV)
            Nodes.Add(s)

        End Sub
        Public Sub NodeStatusAdd(N As clsNODETV)
            AddNode(N)
        End Sub

    End Class

End Class
