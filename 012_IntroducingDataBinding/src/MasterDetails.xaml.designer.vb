Option Strict On
Option Explicit On


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>  _
Partial Public Class MasterDetails
    Inherits Global.System.Windows.Window
    Implements Global.System.Windows.Markup.IComponentConnector
    
    '''<summary>
    '''CustomersListBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents CustomersListBox As Global.System.Windows.Controls.ListBox
    
    '''<summary>
    '''Grid1 Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents Grid1 As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''OrderIDTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents OrderIDTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''CustomerIDTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents CustomerIDTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''EmployeeIDTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents EmployeeIDTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''OrderDateDatePicker Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents OrderDateDatePicker As Global.System.Windows.Controls.DatePicker
    
    '''<summary>
    '''RequiredDateDatePicker Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents RequiredDateDatePicker As Global.System.Windows.Controls.DatePicker
    
    '''<summary>
    '''ShippedDateDatePicker Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents ShippedDateDatePicker As Global.System.Windows.Controls.DatePicker
    
    '''<summary>
    '''ShipViaTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents ShipViaTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''FreightTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents FreightTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''ShipNameTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents ShipNameTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''ShipAddressTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents ShipAddressTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''ShipCityTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents ShipCityTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''ShipRegionTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents ShipRegionTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''ShipPostalCodeTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents ShipPostalCodeTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''ShipCountryTextBox Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents ShipCountryTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''SaveButton Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents SaveButton As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''AddButton Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents AddButton As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''DeleteButton Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents DeleteButton As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''NextButton Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents NextButton As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''BackButton Name field
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Friend WithEvents BackButton As Global.System.Windows.Controls.Button
    
    Private _contentLoaded As Boolean
    
    '''<summary>
    '''InitializeComponent
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub InitializeComponent() Implements Global.System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Dim resourceLocater As Global.System.Uri = New Global.System.Uri("/IntroducingDataBinding;component/masterdetails.xaml", Global.System.UriKind.Relative)
        Global.System.Windows.Application.LoadComponent(Me, resourceLocater)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never),  _
     Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes"),  _
     Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Maintainability", "CA1502:AvoidExcessiveComplexity"),  _
     Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1800:DoNotCastUnnecessarily")>  _
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements Global.System.Windows.Markup.IComponentConnector.Connect
        If (connectionId = 1) Then
            Me.CustomersListBox = CType(target,Global.System.Windows.Controls.ListBox)
            Return
        End If
        If (connectionId = 2) Then
            Me.Grid1 = CType(target,Global.System.Windows.Controls.Grid)
            Return
        End If
        If (connectionId = 3) Then
            Me.OrderIDTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 4) Then
            Me.CustomerIDTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 5) Then
            Me.EmployeeIDTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 6) Then
            Me.OrderDateDatePicker = CType(target,Global.System.Windows.Controls.DatePicker)
            Return
        End If
        If (connectionId = 7) Then
            Me.RequiredDateDatePicker = CType(target,Global.System.Windows.Controls.DatePicker)
            Return
        End If
        If (connectionId = 8) Then
            Me.ShippedDateDatePicker = CType(target,Global.System.Windows.Controls.DatePicker)
            Return
        End If
        If (connectionId = 9) Then
            Me.ShipViaTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 10) Then
            Me.FreightTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 11) Then
            Me.ShipNameTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 12) Then
            Me.ShipAddressTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 13) Then
            Me.ShipCityTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 14) Then
            Me.ShipRegionTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 15) Then
            Me.ShipPostalCodeTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 16) Then
            Me.ShipCountryTextBox = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 17) Then
            Me.SaveButton = CType(target,Global.System.Windows.Controls.Button)
            AddHandler Me.SaveButton.Click, New Global.System.Windows.RoutedEventHandler(AddressOf Me.SaveButton_Click)
            Return
        End If
        If (connectionId = 18) Then
            Me.AddButton = CType(target,Global.System.Windows.Controls.Button)
            AddHandler Me.AddButton.Click, New Global.System.Windows.RoutedEventHandler(AddressOf Me.AddButton_Click)
            Return
        End If
        If (connectionId = 19) Then
            Me.DeleteButton = CType(target,Global.System.Windows.Controls.Button)
            AddHandler Me.DeleteButton.Click, New Global.System.Windows.RoutedEventHandler(AddressOf Me.DeleteButton_Click)
            Return
        End If
        If (connectionId = 20) Then
            Me.NextButton = CType(target,Global.System.Windows.Controls.Button)
            AddHandler Me.NextButton.Click, New Global.System.Windows.RoutedEventHandler(AddressOf Me.NextButton_Click)
            Return
        End If
        If (connectionId = 21) Then
            Me.BackButton = CType(target,Global.System.Windows.Controls.Button)
            AddHandler Me.BackButton.Click, New Global.System.Windows.RoutedEventHandler(AddressOf Me.BackButton_Click)
            Return
        End If
        Me._contentLoaded = true
    End Sub
End Class
