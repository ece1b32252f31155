' Describes an Office macro run: the Office application, whether to force x86 mode, whether to run
' a macro or a module function, the credential, the file, the macro name and a parameter list.
' System.Runtime.InteropServices is imported for the ComVisible attribute on Parameters.
' TaskOfficeMacroExecuteClass builds on this class and shares its Clone.
Imports System.Runtime.InteropServices

<Serializable()> Public Class TaskOfficeMacroClass
   Implements ICloneable

   Public Enum OfficeApplicationT
      Excel

      Powerpoint

      Access

      Word
   End Enum

   Public Enum MacroRunT
      Macro

      ModuleFunction
   End Enum

   Private typOfficeApplicationType As OfficeApplicationT
   Private bolForceX86Mode As Boolean
   Private typMacroRunType As MacroRunT
   Private strCredential As String
   Private strFile, strName As String
   Private lstParameters As List(Of OfficeMacroParameterClass)

   ''' <summary>
   ''' Defaults pick Excel, forced x86 mode and a plain macro run, with empty strings for
   ''' credential, file and name. The parameter list starts empty, so parameters can be added at
   ''' once.
   ''' </summary>
   Public Sub New()
      typOfficeApplicationType = OfficeApplicationT.Excel
      bolForceX86Mode = True
      typMacroRunType = MacroRunT.Macro
      strCredential = String.Empty
      strFile = String.Empty
      strName = String.Empty
      lstParameters = New List(Of OfficeMacroParameterClass)
   End Sub

   Public Property OfficeApplicationType() As OfficeApplicationT
      Get
         Return typOfficeApplicationType
      End Get
      Set(ByVal value As OfficeApplicationT)
         typOfficeApplicationType = value
      End Set
   End Property

   Public Property ForceX86Mode() As Boolean
      Get
         Return bolForceX86Mode
      End Get
      Set(ByVal value As Boolean)
         bolForceX86Mode = value
      End Set
   End Property

   Public Property MacroRunType() As MacroRunT
      Get
         Return typMacroRunType
      End Get
      Set(ByVal value As MacroRunT)
         typMacroRunType = value
      End Set
   End Property

   Public Property Credential() As String
      Get
         Return strCredential
      End Get
      Set(ByVal Value As String)
         strCredential = Value
      End Set
   End Property

   ''' <summary>
   ''' File
   ''' </summary>
   ''' <value>
   ''' The file to run the VBA macro in
   ''' </value>
   Public Property File() As String
      Get
         Return strFile
      End Get
      Set(ByVal value As String)
         strFile = value
      End Set
   End Property

   ''' <summary>
   ''' Name
   ''' </summary>
   ''' <value>
   ''' Name of the macro to run
   ''' </value>
   Public Property Name() As String
      Get
         Return strName
      End Get
      Set(ByVal value As String)
         strName = value
      End Set
   End Property

   ''' <summary>
   ''' Parameters
   ''' </summary>
   <ComVisible(False)>
   Public Property Parameters() As List(Of OfficeMacroParameterClass)
      Get
         Return lstParameters
      End Get
      Set(ByVal value As List(Of OfficeMacroParameterClass))
         lstParameters = value
      End Set
   End Property

   ''' <summary>
   ''' MemberwiseClone is shallow, so the copy and the original share one Parameters list: adding or
   ''' removing a parameter through either changes both. Called on a TaskOfficeMacroExecuteClass, it
   ''' returns that derived type with its own fields copied as well.
   ''' </summary>
   Public Function Clone() As Object Implements System.ICloneable.Clone
      Return MemberwiseClone()
   End Function

End Class
