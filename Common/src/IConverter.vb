''' <summary>
''' Converts values between a selected display unit and the internal base unit each implementation
''' defines. Range checks are made against values in the internal unit, so converting to the
''' internal unit and back should give the original value.
''' </summary>
Public Interface IConverter

#Region " Properties "

    ''' <summary>
    ''' Returns the current unit in String form.
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    ReadOnly Property Unit() As String

    ''' <summary>
    ''' The conversion key supplied through Initialize.
    ''' </summary>
    ReadOnly Property SelectedConversion() As Integer

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Initialized the IConverter object.
    ''' </summary>
    ''' <param name="selectedConversion">The key to the units conversion to use to convert the analysis values.</param>
    ''' <param name="value">Current unit string to use in conversions.</param>
    ''' <remarks></remarks>
    Sub Initialize(ByVal selectedConversion As Integer, ByVal value As String)

    ''' <summary>
    ''' Converts the value passed to the internal measurement unit.
    ''' </summary>
    ''' <param name="value">The current value to convert to internal unit base.</param>
    ''' <returns>Single - The value converted to the internal base.</returns>
    ''' <remarks>We will convert to the internal base unit of each conversion class here.
    ''' This makes it easier for getting range values for those unit values to check against.</remarks>
    Function ConvertToInternalUnit(ByVal value As Single) As Single

    ''' <summary>
    ''' Converts the value passed from the internal measurement unit.
    ''' </summary>
    ''' <param name="value">The current value to convert from internal unit base.</param>
    ''' <returns>Single - The value converted from the internal base.</returns>
    ''' <remarks>We will convert from the internal base unit of each conversion class here.
    ''' This makes it easier for getting range values for those unit values to check against.</remarks>
    Function ConvertFromInternalUnit(ByVal value As Single) As Single

#End Region

End Interface
