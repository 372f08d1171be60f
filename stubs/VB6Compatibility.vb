' Stand-in for Microsoft.VisualBasic.Compatibility.VB6, the VB6 upgrade support library, which is
' not available here. It holds only the members this program calls, each doing the real work.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Enum LoadResConstants
        ResBitmap = 0
        ResIcon = 1
        ResCursor = 2
    End Enum

    Public Enum MouseButtonConstants
        LeftButton = 1
        RightButton = 2
        MiddleButton = 4
    End Enum

    Public Module Support

        Private mDpiX As Single
        Private mDpiY As Single

        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            Return Strings.Format(Expression, Style)
        End Function

        ''' <summary>The folder that holds the program.</summary>
        Public Function GetPath() As String
            Return Path.GetDirectoryName(GetType(Support).Assembly.Location)
        End Function

        Public Function GetEXEName() As String
            Return GetType(Support).Assembly.GetName().Name
        End Function

        Private Sub ReadScreenDpi()
            If mDpiX = 0 Then
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    mDpiX = g.DpiX
                    mDpiY = g.DpiY
                End Using
            End If
        End Sub

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            ReadScreenDpi()
            Return X * mDpiX / 1440
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            ReadScreenDpi()
            Return Y * mDpiY / 1440
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            ReadScreenDpi()
            Return X * 1440 / mDpiX
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            ReadScreenDpi()
            Return Y * 1440 / mDpiY
        End Function

        Public Function FontChangeSize(ByVal CurrentFont As Font, ByVal Size As Single) As Font
            Return New Font(CurrentFont.FontFamily, Size, CurrentFont.Style, CurrentFont.Unit)
        End Function

        Public Function FontChangeName(ByVal CurrentFont As Font, ByVal Name As String) As Font
            Return New Font(Name, CurrentFont.Size, CurrentFont.Style, CurrentFont.Unit)
        End Function

        Public Function FontChangeBold(ByVal CurrentFont As Font, ByVal Bold As Boolean) As Font
            Dim style As FontStyle = CurrentFont.Style And Not FontStyle.Bold
            If Bold Then style = style Or FontStyle.Bold
            Return New Font(CurrentFont, style)
        End Function

        ''' <summary>
        ''' Loads a picture of the program's resource file; the project embeds each as a resource
        ''' named after its id.
        ''' </summary>
        Public Function LoadResPicture(ByVal id As Object, ByVal restype As Integer) As Image
            ' The restype argument is ignored and the id is looked up as the name of an embedded
            ' manifest resource, so every kind comes back as a Bitmap; the library function uses
            ' restype to choose whether to load a bitmap, icon or cursor.
            Dim s As Stream = GetType(Support).Assembly.GetManifestResourceStream(CStr(id))
            If s Is Nothing Then Throw New ArgumentException("Resource with identifier '" & CStr(id) & "' not found")
            Return New Bitmap(s)
        End Function

        Public Function CopyArray(ByVal Source As Array) As Array
            If Source Is Nothing Then Return Nothing
            Return CType(Source.Clone(), Array)
        End Function

    End Module

    ''' <summary>
    ''' A VB6 control array: controls of one kind registered under a Short index.
    ''' </summary>
    Public Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mControls As New Dictionary(Of T, Short)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New()
            Container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                For Each pair As KeyValuePair(Of T, Short) In mControls
                    If pair.Value = Index Then Return pair.Key
                Next
                Throw New IndexOutOfRangeException("Control array element " & Index & " doesn't exist")
            End Get
        End Property

        Public Overridable Sub SetIndex(ByVal o As T, ByVal Index As Short)
            mControls(o) = Index
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            Return mControls(o)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)

        Public Event CheckStateChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Public Overrides Sub SetIndex(ByVal o As CheckBox, ByVal Index As Short)
            MyBase.SetIndex(o, Index)
            AddHandler o.CheckStateChanged, AddressOf OnCheckStateChanged
        End Sub

        Private Sub OnCheckStateChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckStateChanged(sender, e)
        End Sub
    End Class

    Public Class PictureBoxArray
        Inherits BaseControlArray(Of PictureBox)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class PanelArray
        Inherits BaseControlArray(Of Panel)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

End Namespace
