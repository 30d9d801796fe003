Imports System.Collections.ObjectModel
Imports System.Security.Permissions
Imports Crownwood.DotNetMagic.Controls
Imports System.Drawing.Printing
Namespace ZallaLor
Partial Friend Class Workspace
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Keep InitializeComponent first. The WithEvents controls below are Nothing until it runs, so
    ''' any later call that touches them would fail.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        GetFolderPaths()

        'here is where they license control so that they dont need to set the 
        'LicenseKey property for each of their projects where they use it.
        Xceed.Grid.Licenser.LicenseKey = "XCEED-GRID-LICENSE-KEY"
        'You have to Do This only once in your application though so you may
        'want to do this in the Main method or in Form Load event of your 
        'startup form.

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer. Other managed objects may
        ' already be finalized then, so the component list is released only on an explicit
        ' Dispose.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs in both cases so the base form always releases its window handle and controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region

#Region " Properties "

    'Collection of Activities
    Private _activities As New Collection(Of Activity)
    Private _strApplicationName As String = "WelreNia"
    ''' <summary>
    ''' This starts with a backslash. A folder path it is appended to should not end in one, or the
    ''' result holds a doubled separator.
    ''' </summary>
    Private _strHelpFile As String = "\WelreNia.chm"

#End Region
End Class
End Namespace
