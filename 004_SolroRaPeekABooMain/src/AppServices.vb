''' <summary>
''' The members of VB's My that the program reaches under other names. A class, not a module, so
''' its Application does not hide Windows Forms' Application elsewhere.
''' </summary>
Friend NotInheritable Class AppServices
    Friend Shared ReadOnly Property Application As My.MyApplication
        Get
            Return My.Application
        End Get
    End Property
    Friend Shared ReadOnly Property Computer As My.MyComputer
        Get
            Return My.Computer
        End Get
    End Property
    Friend Shared Function GetApplication() As My.MyApplication
        Return My.Application
    End Function
    Friend Shared Function GetApplicationInfo() As My.MyApplication
        Return My.Application
    End Function
    Private Shared ReadOnly m_Instance As New AppServices

    ''' <summary>
    ''' The running program, whose MainForm is the main window.
    ''' </summary>
    Friend Shared Function GetInstance() As AppServices
        Return m_Instance
    End Function
    Friend ReadOnly Property MainForm As Form
        Get
            Return My.Application.ApplicationContext.MainForm
        End Get
    End Property
    Friend Function GetMainForm() As Form
        Return MainForm
    End Function
    Friend Shared Function GetComputer() As My.MyComputer
        Return My.Computer
    End Function
    Friend Shared Function GetCurrentUser() As Microsoft.VisualBasic.ApplicationServices.User
        Return My.User
    End Function
End Class
