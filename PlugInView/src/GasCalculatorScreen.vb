' Partial Windows Forms class that serves as the gas calculator view for a presenter, through the
' IGasCalculatorView interface. This part declares the form's controls and its state fields. The
' controls sit in a tab control with a calculator page and a custom gases page. Each custom gas
' has a group box holding a gas selector, numeric inputs, and name and unit labels. The state
' fields track the selected key and index for the blend and for each of ten user gases, plus a
' blend edit position and an XML write flag.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements PlugInPresenter.IGasCalculatorView

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Switches between the calculator page and the custom gases page declared below.
    ''' </summary>
    Friend WithEvents tbGasCalculator As System.Windows.Forms.TabControl
    Friend WithEvents tpCalculator As System.Windows.Forms.TabPage
    Friend WithEvents tpCustomGases As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each user gas group follows the same layout: a combo box selects the gas, and three
    ''' NumericUpDown inputs hold its molecular weight, viscosity coefficient and viscosity
    ''' intercept, each with a name label and a unit label.
    ''' </summary>
    Friend WithEvents gbUserGas3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblViscosityInterceptUnitUserGas3 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUnitUserGas3 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularUnitUserGas3 As System.Windows.Forms.Label
    Friend WithEvents nudViscosityInterceptUserGas3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityCoEfficientUserGas3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMolecularWeightUserGas3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblViscosityInterceptUserGas3 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUserGas3 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularWeightUserGas3 As System.Windows.Forms.Label
    Friend WithEvents CboSelectGasUserGas3 As System.Windows.Forms.ComboBox
    Friend WithEvents gbUserGas1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblViscosityInterceptUnitUserGas1 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUnitUserGas1 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularUnitUserGas1 As System.Windows.Forms.Label
    Friend WithEvents nudViscosityInterceptUserGas1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityCoEfficientUserGas1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMolecularWeightUserGas1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CboSelectGasUserGas1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Same layout as the other user gas groups; only the declaration order of the numeric inputs
    ''' differs, which has no effect on behaviour.
    ''' </summary>
    Friend WithEvents gbUserGas10 As System.Windows.Forms.GroupBox
    Friend WithEvents lblViscosityInterceptUnitUserGas10 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUnitUserGas10 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularUnitUserGas10 As System.Windows.Forms.Label
    Friend WithEvents nudMolecularWeightUserGas10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityInterceptUserGas10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityCoEfficientUserGas10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblViscosityInterceptUserGas10 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUserGas10 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularWeightUserGas10 As System.Windows.Forms.Label
    Friend WithEvents CboSelectGasUserGas10 As System.Windows.Forms.ComboBox
    Friend WithEvents gbUserGas9 As System.Windows.Forms.GroupBox
    Friend WithEvents lblViscosityInterceptUnitUserGas9 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUnitUserGas9 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularUnitUserGas9 As System.Windows.Forms.Label
    Friend WithEvents nudMolecularWeightUserGas9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityInterceptUserGas9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityCoEfficientUserGas9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblViscosityInterceptUserGas9 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUserGas9 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularWeightUserGas9 As System.Windows.Forms.Label

#Region " Global Declaration "
    ''' <summary>
    ''' Public, so code outside the form can read or replace this object.
    ''' </summary>
    Public commonClassObject As Common.PlugInConstants
    ''' <summary>
    ''' Shared, so every instance of this form reads and writes the same presenter reference;
    ''' assigning it from one instance changes it for all others.
    ''' </summary>
    Private Shared gasCalculatorPresenterObject As PlugInPresenter.GasCalculatorPresenter
    Private initialized As Boolean
    Private sumofAllGases As Double
    ''' <summary>
    ''' A class-level Dim is Private, like the fields declared with Private above.
    ''' </summary>
    Dim IAdvancedViewObject As PlugInPresenter.IAdvancedView
    Dim isGasCalculatorLoaded As Boolean
    ''' <summary>
    ''' One Dim declares eleven String fields, one for the blend and one for each user gas 1 through
    ''' 10; each starts as Nothing until assigned.
    ''' </summary>
    Dim blendSelectedItemKey, userGas1SelectedItemKey, userGas2SelectedItemKey, userGas3SelectedItemKey, userGas4SelectedItemKey, userGas5SelectedItemKey, userGas6SelectedItemKey, userGas7SelectedItemKey, userGas8SelectedItemKey, userGas9SelectedItemKey, userGas10SelectedItemKey As String
    ''' <summary>
    ''' These eleven Integer fields start at 0, which is also the index of a combo box's first item,
    ''' so the value alone cannot show whether an index was ever recorded.
    ''' </summary>
    Dim blendSelectedIndex, userGas1SelectedIndex, userGas2SelectedIndex, userGas3SelectedIndex, userGas4SelectedIndex, userGas5SelectedIndex, userGas6SelectedIndex, userGas7SelectedIndex, userGas8SelectedIndex, userGas9SelectedIndex, userGas10SelectedIndex As Integer
    ''' <summary>
    ''' Starts as False until assigned.
    ''' </summary>
    Dim writeXml As Boolean
    ''' <summary>
    ''' Starts at 0, and its partner key below starts as Nothing.
    ''' </summary>
    Dim blendEditIndex As Integer
    Dim blendEditItemKey As String
#End Region

End Class
