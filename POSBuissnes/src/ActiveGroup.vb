' Wraps one active group (an ID and two names) and passes its data to the functions imported from
' POSDataAccess.ActiveGroupData. The constructor is the only place the three fields are set, so an
' instance is read-only after creation and SaveActiveGroup adds exactly those values. Updating,
' deleting and reading work by ID through shared methods that need no instance.
Imports POSDataAccess.ActiveGroupData
Public Class ActiveGroup
    Private _ActvGrpID As Integer
    Private _ActvGrpAName As String
    Private _ActvGrpEName As String

#Region "Default Prop"
    Public ReadOnly Property ActvGrpID() As Integer
        Get
            Return _ActvGrpID
        End Get
    End Property
    Public ReadOnly Property ActvGrpAName() As String
        Get
            Return _ActvGrpAName
        End Get
    End Property
    Public ReadOnly Property ActvGrpEName() As String
        Get
            Return _ActvGrpEName
        End Get
    End Property
#End Region

    Public Sub New(ByVal ID As Integer, ByVal AName As String, ByVal EName As String)

        _ActvGrpID = ID
        _ActvGrpAName = AName
        _ActvGrpEName = EName
    End Sub

#Region "Default Function for ActivGroup"
    ''' <summary>
    ''' No return type is declared, so the function returns Object and callers get whatever
    ''' AddActiveGroup returns, boxed.
    ''' </summary>
    Public Function SaveActiveGroup()
        Return AddActiveGroup(_ActvGrpID, _ActvGrpAName, _ActvGrpEName)
    End Function
    Public Shared Function ModifyActiveGroup(ByVal ActvGrpID As Integer, ByVal ActvGrpAName As String, ByVal ActvGrpEName As String)
        Return UpdateActiveGroup(ActvGrpID, ActvGrpAName, ActvGrpEName)
    End Function
    Public Shared Function RemoveActiveGroup(ByVal ActvGrpID As Integer)
        Return DeleteActiveGroup(ActvGrpID)
    End Function

    Public Shared Function GetAll_ActiveGroupInformations() As DataSet
        Return SelectAll_ActiveGroupInformations()
    End Function
    Public Shared Function GetActiveGroupInformations_ByID(ByVal ActvGrpID As Integer) As DataSet
        Return SelectActiveGroupInformations_ByID(ActvGrpID)
    End Function
    Public Shared Function GetLastSrl_ActiveGroup() As Integer
        Return SelectLastSrl_ActiveGroup()
    End Function
#End Region

End Class
