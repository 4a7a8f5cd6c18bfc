' Holds per-airway design inputs: resistance parameters, heat, fire and diesel sources,
' contaminant release settings and radon settings. AirwayResistance and ContaminantDesign keep a
' reference to the owning Airway given to their constructor, and their Clone methods hand the copy
' a new owner. TypeHeatSource and RadonDesign stand alone and implement ICloneable. TypeHeatSource
' values are combined through operators: = and <> compare a fixed set of fields, + merges two
' sources and lets the more advanced fire take precedence, and * scales a source, each returning a
' new instance without changing its operands. Most properties pass straight through to private
' fields; the exceptions are the sign-guarded PQ setters, the field shared by
' resistanceOriginalUnadjusted and ShockValue, the three-way SourceConcentration setter and the
' non-negative radon addition.
Imports QualaTro
Imports QualaTro.Conversion
Public Class AirwayResistance
    ''' <summary>
    ''' Owning airway, set by the constructor and replaced in a copy by Clone. IsResReversable reads
    ''' through it, so it must not be Nothing when that property is read.
    ''' </summary>
    Friend parentAirway As Airway

    Private privateEquivalentRoughness As Single
    Private privateOrificeArea As Single

    Private privatePqP As Single
    Private privatePqQ As Single
    Private privatePqL As Single
    Private privateKFactor As Single
    ''' <summary>
    ''' Backing field shared by resistanceOriginalUnadjusted and ShockValue; Clone does not copy it,
    ''' so a clone starts it at zero.
    ''' </summary>
    Private privateResistanceOriginal As Single
    Private privateShockLength As Single
    Private privateShockX As Single

    Public Sub New(ByRef airway As Airway)
        parentAirway = airway
    End Sub

    ''' <summary>
    ''' Builds a copy owned by newAirway that carries roughness, orifice area, shock length, shock
    ''' factor and KFactor. PqP, PqQ and PqL are not carried over, so the copy starts them at zero
    ''' and its PQ setters will accept either sign at first. newAirway is passed ByRef, but only its
    ''' reference is stored.
    ''' </summary>
    Public Function Clone(ByRef newAirway As Airway) As AirwayResistance
        Return New AirwayResistance(newAirway) With {
            .EquivalentRoughness = EquivalentRoughness,
            .OrificeArea = OrificeArea,
            ._shockLength = _shockLength,
            ._shockX = _shockX,
            .KFactor = KFactor
        }
    End Function

    <ComponentModel.Description("Pressure loss component (Pa) of a PQ survey along a series of connected airways")>
    Public Property PqQ As Single
        Get
            Return privatePqQ
        End Get
        Set(value As Single)
            ' Accepts the new value only when it has the same sign as the stored one, or when
            ' either of them is zero. For example, with 5 stored, setting -3 gives a product of
            ' -15 < 0 and the write is dropped silently. A stored 0 accepts anything, and writing
            ' 0 is always accepted, which makes it the only way to switch sign. A NaN product
            ' fails the test, so NaN is never stored.
            If value * privatePqQ >= 0 Then
                privatePqQ = value

            End If
        End Set
    End Property

    <ComponentModel.Description("Pressure loss component (Pa) of a PQ survey along a series of connected airways")>
    Public Property PqP As Single
        Get
            Return privatePqP
        End Get
        Set(value As Single)
            ' Same sign guard as PqQ: the write is kept only if value and the stored pressure are
            ' not of opposite signs.
            If value * privatePqP >= 0 Then
                privatePqP = value
            End If
        End Set
    End Property
    <ComponentModel.Description("Total Length component (m) of a PQ survey along a series of connected airways")>
    Public Property PqL As Single
        Get
            Return privatePqL
        End Get
        Set(value As Single)
            ' Same sign guard as the pressure components, so a negative length can only be stored
            ' after the value has been set to zero first.
            If value * privatePqL >= 0 Then
                privatePqL = value
            End If
        End Set
    End Property
    <ComponentModel.Description("Friction factor atkinsons kg/m3")>
    Public Property KFactor As Single
        Get
            Return privateKFactor
        End Get
        Set(value As Single)
            privateKFactor = value
        End Set
    End Property
    <ComponentModel.Description("Equivalent Roughness (m)")>
    Public Property EquivalentRoughness As Single
        Get
            Return privateEquivalentRoughness
        End Get
        Set(value As Single)
            privateEquivalentRoughness = value
        End Set
    End Property
    <ComponentModel.Description("Shock loss factor (velocity pressure loss)")>
    Public Property _shockX As Single
        Get
            Return privateShockX
        End Get
        Set(value As Single)
            privateShockX = value
        End Set
    End Property
    <ComponentModel.Description("Shock loss equivalent length")>
    Public Property _shockLength As Single
        Get
            Return privateShockLength
        End Get
        Set(value As Single)
            privateShockLength = value
        End Set
    End Property
    <ComponentModel.Description("Orifice area within airway")>
    Public Property OrificeArea As Single
        Get
            Return privateOrificeArea
        End Get
        Set(value As Single)
            privateOrificeArea = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the same field as ShockValue, so both names always show one value and
    ''' writing either overwrites the other.
    ''' </summary>
    Public Property resistanceOriginalUnadjusted As Single
        Get
            Return privateResistanceOriginal
        End Get
        Set(value As Single)
            privateResistanceOriginal = value
        End Set
    End Property

    Public Property ShockValue As Single
        Get
            Return privateResistanceOriginal
        End Get
        Set(value As Single)
            privateResistanceOriginal = value
        End Set
    End Property

    Public ReadOnly Property IsResReversable As Boolean
        Get
            ' The getter always returns True. Its only other effect is this UpdateShockLength call
            ' through the parent airway's Design.Resistance, which raises NullReferenceException
            ' if any object in that chain is Nothing.
            parentAirway.Design.Resistance.UpdateShockLength()
            Return True
        End Get
    End Property

    Public Sub UpdateShockLength()
    End Sub

    Private Sub updateNaturalPQ()
    End Sub

End Class

Public Class TypeHeatSource
    Implements ICloneable

    ''' <summary>
    ''' Not read by the operators, present, clear or Clone, so it does not survive a merge, a scale
    ''' or a copy.
    ''' </summary>
    Public active As Boolean
#Region "Heat and contaminant source characterisation"
    Private sourceValue1 As Single
    Private sourceValue2 As Single
    Public heatLinearSensibleW As Single
    Public rLinearkg As Single
    Public sensibleHeatkW As Single
    Public rPointkg As Single
    Public latentHeatkW As Single
    Public heatLinearLatentW As Single
    Public refrigerationkWR As Single
    Public oxidationW As Single

    Public fixQ As Single
    Public fixQorMass As Boolean
    Public fixP As Single
    Public fixD As Single
    Public fixW As Single

    Public dust As Single
    Public smoke As Single
    Public explosive As Single

    Public AssociatedAirwaysDuctHeatTransfer As List(Of Integer)
    Public HeatSensibleDuctW As Single

    Public WaterwayHeatTransfer As WaterwayProperties
#End Region

#Region "Combustion"
    Public _dieselKW As Single
    Public _dieselKwLinear As Single 'load factor adjusted diesel heat linear
    Public FireFuelBurn As Single
    Public FireOxygenConstrain As Boolean 'no oxygen constrain
    Public FuelType As Integer
    Public fireHRR_kW As Single
    ''' <summary>
    ''' Multiplies the diesel kW figures in the WithLoadFactor properties. The + operator keeps the
    ''' larger advance and, when both sides burn fuel, uses it to choose which side's fire survives.
    ''' </summary>
    Public advance As Single

    ''' <summary>
    ''' The guess step of this heat source - there can possibly be a problematic area.
    ''' When steps are timed - then they should be removed else the time are wrecked
    ''' </summary>
    ''' <remarks></remarks>
    Public HeatStepGuess As Integer

    Public _dieselEmmisionValue As Single
    Public _dieselCOYield As Single
    Public _dieselNOxYield As Single
#End Region

    <ComponentModel.Description("Linear flow of burning fuel liquid l/hour/100m into an airway")>
    Public Property FuelFLowLinear As Single
        Get
            Return FireFuelBurn
        End Get
        Set(value As Single)
            'if the value is the same or less - exit quickly
            If value <= FireFuelBurn Then
                ' Both branches store the value unchanged, so the setter acts as a plain
                ' assignment to FireFuelBurn; the diesel setters below follow the same pattern.
                FireFuelBurn = value
                Exit Property
            End If

            FireFuelBurn = value
        End Set
    End Property

    <ComponentModel.Description("Point flow of burning fuel into an airway l/hour")>
    Public Property FuelFlowPoint As Single
        Get
            ' FireFuelBurn holds the linear figure. The point flow is derived by multiplying by
            ' MathsHelp.lookup._m100, and the setter divides by it, so writing FuelFlowPoint and
            ' reading it back returns the same number up to Single rounding.
            Return (FireFuelBurn * MathsHelp.lookup._m100)
        End Get
        Set(value As Single)
            'if the value is the same or less - exit quickly
            If value <= FireFuelBurn Then
                ' The test compares the point value against the stored linear figure, but both
                ' branches divide the same way, so the branch taken does not change the result.
                FireFuelBurn = value / MathsHelp.lookup._m100
                Exit Property
            End If

            FireFuelBurn = value / MathsHelp.lookup._m100
        End Set
    End Property

    Public Function dieselPresent() As Boolean
        ' Tests fireHRR_kW, not the diesel fields, with a strict bound: 10000 gives False and
        ' 10001 gives True.
        Return fireHRR_kW > 10000
    End Function

    ''' <summary>
    ''' Spreads a 10MW fire over the range of the airway. Easier for VentFIRE
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property dieselKwLinear_WithLoadFactor As Single
        Get
            ' Zero or negative linear diesel heat gives 0 whatever advance is. Otherwise the
            ' result is scaled, for example 50 with advance 0.8 gives 40. An advance of 0, as left
            ' by clear, also gives 0.
            If _dieselKwLinear <= 0 Then Return 0.0

            Return _dieselKwLinear * advance
        End Get
    End Property

    Public Property dieselKwLinear As Single
        Get
            Return _dieselKwLinear
        End Get
        Set(value As Single)
            If value <= _dieselKwLinear Then
                _dieselKwLinear = value
                Exit Property
            End If
            _dieselKwLinear = value
        End Set
    End Property

    Public ReadOnly Property dieselKW_WithLoadFactor As Single
        Get
            ' Unlike the linear form, this has no sign guard, so a negative _dieselKW is scaled by
            ' advance and returned.
            Return _dieselKW * advance
        End Get
    End Property

    Public Property dieselKW As Single
        Get
            Return _dieselKW
        End Get
        Set(value As Single)
            If value <= _dieselKW Then
                _dieselKW = value
                Exit Property
            End If
            _dieselKW = value
        End Set
    End Property

    Public Property dieselEmmision As Single
        Get
            Return _dieselEmmisionValue
        End Get
        Set(value As Single)
            If value <= _dieselEmmisionValue Then
                _dieselEmmisionValue = value
                Exit Property
            End If
            _dieselEmmisionValue = value
        End Set
    End Property

    Public ReadOnly Property dieselEmmisionIsSet As Boolean
        Get
            ' Only a strictly positive emission counts as set; both zero and negative read as
            ' unset.
            Return _dieselEmmisionValue > 0.0
        End Get
    End Property

    Public Property dieselCOYield As Single
        Get
            Return _dieselCOYield
        End Get
        Set(value As Single)
            If value <= _dieselCOYield Then
                _dieselCOYield = value
                Exit Property
            End If
            _dieselCOYield = value
        End Set
    End Property

    Public Property dieselNOxYield As Single
        Get
            Return _dieselNOxYield
        End Get
        Set(value As Single)
            If value <= _dieselNOxYield Then
                _dieselNOxYield = value
                Exit Property
            End If
            _dieselNOxYield = value
        End Set
    End Property

    ''' <summary>
    ''' check that no elements differ between two heat sources
    ''' </summary>
    ''' <param name="c"></param>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Operator <>(c As TypeHeatSource, d As TypeHeatSource) As Boolean
        ' Checks the same fields as = but joins them with OrElse, so for any pair it returns the
        ' exact negation of =. A NaN in any compared field makes <> True and = False. If either
        ' operand is Nothing, a NullReferenceException is raised, so use Is Nothing for null
        ' checks.
        Return c.heatLinearSensibleW <> d.heatLinearSensibleW OrElse
            c.rLinearkg <> d.rLinearkg OrElse c.sensibleHeatkW <> d.sensibleHeatkW OrElse c.rPointkg <> d.rPointkg OrElse
            c.latentHeatkW <> d.latentHeatkW OrElse c.heatLinearLatentW <> d.heatLinearLatentW OrElse
            c.refrigerationkWR <> d.refrigerationkWR OrElse c.oxidationW <> d.oxidationW OrElse
            c.fixQ <> d.fixQ OrElse c.fixQorMass <> d.fixQorMass OrElse c.fixP <> d.fixP OrElse c.fixD <> d.fixD OrElse
            c.fixW <> d.fixW OrElse c.dust <> d.dust OrElse c.smoke <> d.smoke OrElse c.explosive <> d.explosive OrElse
            c.HeatSensibleDuctW <> d.HeatSensibleDuctW OrElse
            c._dieselKW <> d._dieselKW OrElse c._dieselKwLinear <> d._dieselKwLinear OrElse
            c.FireFuelBurn <> d.FireFuelBurn OrElse c.FireOxygenConstrain <> d.FireOxygenConstrain OrElse
            c.FuelType <> d.FuelType OrElse c.fireHRR_kW <> d.fireHRR_kW OrElse c.advance <> d.advance
    End Operator

    ''' <summary>
    ''' check if heat sources are identical
    ''' </summary>
    ''' <param name="c"></param>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Operator =(c As TypeHeatSource, d As TypeHeatSource) As Boolean
        ' Uses exact Single comparison, so values that differ only by rounding compare unequal.
        ' Fields outside this list, such as active, HeatStepGuess, the duct list, the waterway
        ' properties and the emission, CO and NOx yields, do not affect the result.
        Return c.heatLinearSensibleW = d.heatLinearSensibleW AndAlso
            c.rLinearkg = d.rLinearkg AndAlso c.sensibleHeatkW = d.sensibleHeatkW AndAlso c.rPointkg = d.rPointkg AndAlso
            c.latentHeatkW = d.latentHeatkW AndAlso c.heatLinearLatentW = d.heatLinearLatentW AndAlso
            c.refrigerationkWR = d.refrigerationkWR AndAlso c.oxidationW = d.oxidationW AndAlso
            c.fixQ = d.fixQ AndAlso c.fixQorMass = d.fixQorMass AndAlso c.fixP = d.fixP AndAlso c.fixD = d.fixD AndAlso
            c.fixW = d.fixW AndAlso c.dust = d.dust AndAlso c.smoke = d.smoke AndAlso c.explosive = d.explosive AndAlso
            c.HeatSensibleDuctW = d.HeatSensibleDuctW AndAlso
            c._dieselKW = d._dieselKW AndAlso c._dieselKwLinear = d._dieselKwLinear AndAlso
            c.FireFuelBurn = d.FireFuelBurn AndAlso c.FireOxygenConstrain = d.FireOxygenConstrain AndAlso
            c.FuelType = d.FuelType AndAlso c.fireHRR_kW = d.fireHRR_kW AndAlso c.advance = d.advance
    End Operator

    ''' <summary>
    ''' sum of two different elements that belong to two airways
    ''' </summary>
    ''' <param name="c"></param>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Operator +(c As TypeHeatSource, d As TypeHeatSource) As TypeHeatSource

        ' Merges directly when the oxygen constraint and fuel type match and at least one side has
        ' no fuel flow. Numeric fields are added, the booleans are ORed, FuelType is taken from c,
        ' and advance is the larger of the two, for example 0.5 and 0.8 give 0.8. Fields not
        ' listed take their defaults in the result.
        If c.FireOxygenConstrain = d.FireOxygenConstrain AndAlso c.FuelType = d.FuelType AndAlso (c.FuelFLowLinear <= 0 OrElse d.FuelFLowLinear <= 0) Then
            Return New TypeHeatSource With
          {
              .heatLinearSensibleW = c.heatLinearSensibleW + d.heatLinearSensibleW,
              .rLinearkg = c.rLinearkg + d.rLinearkg,
              .sensibleHeatkW = c.sensibleHeatkW + d.sensibleHeatkW,
              .rPointkg = c.rPointkg + d.rPointkg,
              .latentHeatkW = c.latentHeatkW + d.latentHeatkW,
              .heatLinearLatentW = c.heatLinearLatentW + d.heatLinearLatentW,
              .refrigerationkWR = c.refrigerationkWR + d.refrigerationkWR,
              .oxidationW = c.oxidationW + d.oxidationW,
              .fixQ = c.fixQ + d.fixQ,
              .fixQorMass = c.fixQorMass OrElse d.fixQorMass,
              .fixP = c.fixP + d.fixP,
              .fixD = c.fixD + d.fixD,
              .fixW = c.fixW + d.fixW,
              .dust = c.dust + d.dust,
              .smoke = c.smoke + d.smoke,
              .explosive = c.explosive + d.explosive,
              .HeatSensibleDuctW = c.HeatSensibleDuctW + d.HeatSensibleDuctW,
              ._dieselKW = c._dieselKW + d._dieselKW,
              ._dieselKwLinear = c._dieselKwLinear + d._dieselKwLinear,
              .FireFuelBurn = c.FireFuelBurn + d.FireFuelBurn,
              .FireOxygenConstrain = c.FireOxygenConstrain OrElse d.FireOxygenConstrain,
              .FuelType = c.FuelType,
              .fireHRR_kW = c.fireHRR_kW + d.fireHRR_kW,
              .advance = Math.Max(c.advance, d.advance)
          }
        End If

        Dim hs As TypeHeatSource
        ' Reached when fuel types or oxygen constraint differ, or when both sides burn fuel.
        ' A side with no fuel flow takes the fire's fuel type and oxygen constraint on a copy,
        ' and the two are then merged field by field as above.
        If c.FuelFLowLinear <= 0 Then
            'possible only a single fire here
            hs = DirectCast(c.Clone, TypeHeatSource)
            ' After the copy adopts d's fuel type and constraint, it has no fuel flow and matches
            ' d. So hs + d takes the direct merge above, and the recursion ends after one step.
            hs.FuelType = d.FuelType : hs.FireOxygenConstrain = d.FireOxygenConstrain
            hs = hs + d
        ElseIf d.FuelFLowLinear <= 0 Then
            hs = DirectCast(d.Clone, TypeHeatSource)
            ' Mirror of the branch above: c + hs also lands in the direct merge, because hs has no
            ' fuel flow and now matches c.
            hs.FuelType = c.FuelType : hs.FireOxygenConstrain = c.FireOxygenConstrain
            hs = c + hs
        Else
            'possibility of 2 fires - they will be additive 
            'find the advanced one

            hs = DirectCast(If(c.advance > d.advance, c, d).Clone, TypeHeatSource)

            ' When both sides burn fuel, only the side with the larger advance survives as a
            ' clone, and a tie picks d. Only the other side's _dieselKW and _dieselKwLinear are
            ' added; all its other fields are dropped. Example: c with advance 0.3 and 20 kW
            ' diesel, d with advance 0.6 and 50 kW gives d's values with 70 kW diesel.
            hs._dieselKW += If(c.advance > d.advance, d._dieselKW, c._dieselKW)
            hs._dieselKwLinear += If(c.advance > d.advance, d._dieselKwLinear, c._dieselKwLinear)
        End If

        Return hs


    End Operator

    ''' <summary>
    ''' special multiplier that extends a heat source
    ''' </summary>
    ''' <param name="c"></param>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Operator *(c As TypeHeatSource, d As Single) As TypeHeatSource
        ' Scales every numeric source field by d, for example sensibleHeatkW 20 with d 0.5 gives
        ' 10. The booleans, FuelType and advance keep c's values. With d = 0, present() on the
        ' result is True only if fixQorMass is set.
        Return New TypeHeatSource With
          {
              .heatLinearSensibleW = c.heatLinearSensibleW * d,
              .rLinearkg = c.rLinearkg * d,
              .sensibleHeatkW = c.sensibleHeatkW * d,
              .rPointkg = c.rPointkg * d,
              .latentHeatkW = c.latentHeatkW * d,
              .heatLinearLatentW = c.heatLinearLatentW * d,
              .refrigerationkWR = c.refrigerationkWR * d,
              .oxidationW = c.oxidationW * d,
              .fixQ = c.fixQ * d,
              .fixQorMass = c.fixQorMass OrElse c.fixQorMass,
              .fixP = c.fixP * d,
              .fixD = c.fixD * d,
              .fixW = c.fixW * d,
              .dust = c.dust * d,
              .smoke = c.smoke * d,
              .explosive = c.explosive * d,
              .HeatSensibleDuctW = c.HeatSensibleDuctW * d,
              ._dieselKW = c._dieselKW * d,
              ._dieselKwLinear = c._dieselKwLinear * d,
              .FireFuelBurn = c.FireFuelBurn * d,
              .FireOxygenConstrain = c.FireOxygenConstrain OrElse c.FireOxygenConstrain,
              .FuelType = c.FuelType,
              .fireHRR_kW = c.fireHRR_kW * d,
              .advance = c.advance
          }
    End Operator


    Public Function present() As Boolean
        ' True when any listed numeric field is strictly positive or fixQorMass is set. Negative
        ' values, advance, FuelType and FireOxygenConstrain never make a source present, so a
        ' source whose only value is advance 1 returns False.
        Return heatLinearSensibleW > 0 OrElse
            rLinearkg > 0 OrElse sensibleHeatkW > 0 OrElse rPointkg > 0 OrElse
            latentHeatkW > 0 OrElse heatLinearLatentW > 0 OrElse
            refrigerationkWR > 0 OrElse oxidationW > 0 OrElse
            fixQ > 0 OrElse fixQorMass OrElse fixP > 0 OrElse fixD > 0 OrElse
            fixW > 0 OrElse dust > 0 OrElse smoke > 0 OrElse explosive > 0 OrElse
            HeatSensibleDuctW > 0 OrElse
            _dieselKW > 0 OrElse _dieselKwLinear > 0 OrElse
            FireFuelBurn > 0 OrElse
            fireHRR_kW > 0

    End Function

    ''' <summary>
    ''' clear all sources to zero values
    ''' </summary>
    Public Sub clear()
        ' Zeroes the listed numeric fields and fixQorMass but leaves fireHRR_kW,
        ' FireOxygenConstrain, FuelType, active and the unlisted fields as they are. After clear,
        ' present() therefore still returns True when fireHRR_kW > 0, and dieselPresent() keeps
        ' its result.
        heatLinearSensibleW = 0
        rLinearkg = 0
        sensibleHeatkW = 0
        rPointkg = 0
        latentHeatkW = 0
        heatLinearLatentW = 0
        refrigerationkWR = 0
        oxidationW = 0
        fixQ = 0
        fixQorMass = False
        fixP = 0
        fixD = 0
        fixW = 0
        dust = 0
        smoke = 0
        explosive = 0
        HeatSensibleDuctW = 0

        _dieselKW = 0
        _dieselKwLinear = 0
        FireFuelBurn = 0
        advance = 0
    End Sub


    ''' <summary>
    ''' Summing all heat sources into a single value
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function sum() As Double
        ' Adds nine fields as stored, in Single arithmetic that is widened to Double on return,
        ' with no conversion between the W, kW and kg fields. fixP, fixD, fixW, the contaminants,
        ' duct heat and the diesel and fire fields do not contribute.
        Return heatLinearSensibleW + rLinearkg + sensibleHeatkW + rPointkg +
            latentHeatkW + heatLinearLatentW + refrigerationkWR +
            oxidationW + fixQ
    End Function

    ''' <summary>
    ''' create a string to save as a ventfiG file
    ''' </summary>
    ''' <param name="header"></param>
    ''' <param name="compareOnly"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ToStringFile(header As Boolean, compareOnly As Boolean) As String
        If compareOnly Then Exit Function

    End Function

    ''' <summary>
    ''' clone a source
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Clone() As Object Implements ICloneable.Clone
        ' Copies exactly the fields that = compares, so c.Clone() = c holds for any source without
        ' NaN values. The copy has the duct list, waterway properties, active, HeatStepGuess and
        ' the emission, CO and NOx yields at their defaults.
        Return New TypeHeatSource With
          {
              .heatLinearSensibleW = heatLinearSensibleW,
              .rLinearkg = rLinearkg,
              .sensibleHeatkW = sensibleHeatkW,
              .rPointkg = rPointkg,
              .latentHeatkW = latentHeatkW,
              .heatLinearLatentW = heatLinearLatentW,
              .refrigerationkWR = refrigerationkWR,
              .oxidationW = oxidationW,
              .fixQ = fixQ,
              .fixQorMass = fixQorMass,
              .fixP = fixP,
              .fixD = fixD,
              .fixW = fixW,
              .dust = dust,
              .smoke = smoke,
              .explosive = explosive,
              .HeatSensibleDuctW = HeatSensibleDuctW,
              ._dieselKW = _dieselKW,
              ._dieselKwLinear = _dieselKwLinear,
              .FireFuelBurn = FireFuelBurn,
              .FireOxygenConstrain = FireOxygenConstrain,
              .FuelType = FuelType,
              .fireHRR_kW = fireHRR_kW,
              .advance = advance
        }
    End Function

    Public ReadOnly Property WaterwayTotalHeatTransfer As Double
        Get
            Return 0.0
        End Get
    End Property

    Default Public ReadOnly Property WaterwayMoistureTransfer(Lw As Double) As Double
        Get
            Return 0.0
        End Get
    End Property

    Public ReadOnly Property TotalMoisture(ByVal length As Double, Lw As Double, _
                                           DieselEfficiency As Double, WaterToDieselRatio As Double) As Double
        Get
            Return 0.0
        End Get
    End Property

    Public ReadOnly Property TotalDiesel(ByVal length As Double) As Double
        Get
            Return 0.0
        End Get
    End Property

    Public ReadOnly Property TotalSensible(ByVal length As Double) As Double
        Get
            Return 0.0
        End Get
    End Property

End Class

''' <summary>
''' Contaminant release settings for one airway. The three source values share one setter.
''' </summary>
Public Class ContaminantDesign
    ''' <summary>
    ''' VARIABLES AND INITIALISATION
    ''' </summary>
    ''' <remarks></remarks>
#Region " Variables and Initialisation"
    Friend parentAirway As Airway

    Private activated As Boolean

    ''' <summary>
    ''' Initialisation of the class
    ''' </summary>
    ''' <param name="airway"></param>
    ''' <remarks></remarks>
    Public Sub New(ByRef airway As Airway)
        parentAirway = airway
    End Sub
#End Region

    ''' <summary>
    ''' MAIN INPUTS AND OUTPUTS
    ''' </summary>
    ''' <remarks></remarks>
#Region "Inputs/Outputs for contaminant"

    ''' <summary>
    ''' do you want this contaminant to be propagated?
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Activate As Boolean
        Get
            Return activated
        End Get
        Set(value As Boolean)
            activated = value
        End Set
    End Property

    Private explosiveSourceValue As Single
    Private dustSourceValue As Single
    Private sourceConcentrationValue As Single

    ''' <summary>
    ''' The getter reads sourceConcentrationValue, which only this setter writes, while
    ''' ExplosiveSource and DustSource can later move away from it. Example: setting
    ''' SourceConcentration to 5 and then ExplosiveSource to 2 leaves explosive 2, dust 5 and
    ''' SourceConcentration 5.
    ''' </summary>
    Public Property SourceConcentration As Single
        Get
            Return Me.GetSourceConcentration
        End Get
        Set(value As Single)
            explosiveSourceValue = value
            sourceConcentrationValue = value
            dustSourceValue = value
        End Set
    End Property

    ''' <summary>
    ''' explosives source mass
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ComponentModel.Description("Original source mass of explosives kg")>
    Public Property ExplosiveSource As Single
        Get
            Return explosiveSourceValue
        End Get
        Set(value As Single)
            explosiveSourceValue = value
        End Set
    End Property


    ''' <summary>
    ''' dust source initial concentration
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ComponentModel.Description("Original concentration of dust")>
    Public Property DustSource As Single
        Get
            Return dustSourceValue
        End Get
        Set(value As Single)
            dustSourceValue = value
        End Set
    End Property

    ''' <summary>
    ''' Possible source of a contaminant alternatively used for smoke
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ComponentModel.Browsable(False)>
    Public ReadOnly Property GetSourceConcentration As Single
        Get
            Return sourceConcentrationValue
        End Get
    End Property


    Private sourceMarker As Integer


    ''' <summary>
    ''' contaminant source marker 1 = fresh, 2 = smoke
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ComponentModel.Description("Marker type for contaminant sourcing 1 = fresh, 2 = smoke")>
    Public Property ContaminantSourceMarker As Integer
        Get
            Return sourceMarker
        End Get
        Set(value As Integer)
            ' Stored as given: the setter does not reject markers other than 1 and 2.
            sourceMarker = value
        End Set
    End Property

    Private dispersionRateValue As Single

    ''' <summary>
    ''' Dispersion rate is fast or slow 1 = slow, 10 = fast
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ComponentModel.Description("explosives dispersion dilution rate 1 = slow, 10 = fast")>
    Public Property DispersionRate As Single
        Get
            Return dispersionRateValue
        End Get
        Set(value As Single)
            ' There is no range check, so rates outside 1 to 10 are kept as they are.
            dispersionRateValue = value
        End Set
    End Property

    Private dispersionTypeValue As Integer

    ''' <summary>
    ''' dispersion type 0 = plain, 1 = linear, 2 = log, 3 = explosive
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ComponentModel.Description("contaminant simulation type 0=plain, 1 = linear, 2 = log, 3 = explosive")>
    Public Property DispersionType As Integer
        Get
            Return dispersionTypeValue
        End Get
        Set(value As Integer)
            ' Any integer is stored; codes outside 0 to 3 are not rejected here.
            dispersionTypeValue = value
        End Set
    End Property

    Private dispersionTimeValue As Single

    <ComponentModel.Description("time in seconds for dynamic contaminant release")>
    Public Property DispersionTime As Single
        Get
            Return dispersionTimeValue
        End Get
        Set(value As Single)
            dispersionTimeValue = value
        End Set
    End Property

    Private delayTimeValue As Single

    <ComponentModel.Description("time in seconds for dynamic contaminant delay")>
    Public Property DelayTime As Single
        Get
            Return delayTimeValue
        End Get
        Set(value As Single)
            delayTimeValue = value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' over pressure from explosives
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private blastPressureValue As Single

    <ComponentModel.Description("over pressure from blasting")>
    Public Property blastPressure As Single
        Get
            Return blastPressureValue
        End Get
        Set(value As Single)
            blastPressureValue = value
        End Set
    End Property

    Public Function ToStringFile(header As Boolean, compareOnly As Boolean) As String
        Return ""
    End Function

    ''' <summary>
    ''' cloning a contaminant
    ''' </summary>
    ''' <param name="newAirway"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Clone(ByRef newAirway As Airway) As ContaminantDesign
        ' SourceConcentration writes all three sources, so ExplosiveSource and DustSource are
        ' copied after it.
        Return New ContaminantDesign(newAirway) With
        {
        .SourceConcentration = SourceConcentration,
        .ExplosiveSource = ExplosiveSource,
        .DustSource = DustSource,
        .Activate = Activate,
        .blastPressure = blastPressure,
        .ContaminantSourceMarker = ContaminantSourceMarker,
        .DispersionRate = DispersionRate,
        .DispersionType = DispersionType,
        .DispersionTime = DispersionTime,
        .DelayTime = DelayTime
        }
    End Function
End Class

Public Class RadonDesign
    Implements ICloneable

    Private radonWLSet As Single
    Private radonEmission As Single
    Private radonAddition As Single
    Private radonConcentrationSet As Single


    Public Sub New()
    End Sub

    ''' <summary>
    ''' working level (Model units)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property gasRadonWLSet As Single
        Get
            Return radonWLSet
        End Get
        Set(value As Single)
            radonWLSet = value
        End Set
    End Property

    ''' <summary>
    ''' specified rate of radon emission (Bq/sec)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property gasRadonEmission As Single
        Get
            Return radonEmission
        End Get
        Set(value As Single)
            radonEmission = value
        End Set
    End Property

    ''' <summary>
    ''' maximum radon concentration that can be added to the airway
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property gasRadonAddition As Single
        Get
            Return radonAddition
        End Get
        Set(value As Single)
            ' Clamps from below at zero, so -3 stores 0 and 4 stores 4. A NaN argument passes
            ' through Math.Max as NaN.
            radonAddition = Math.Max(0, value)
        End Set
    End Property

    <ComponentModel.Description("Set radon concentration in an airway Bq/litre")>
    Public Property gasRadonConcentrationSet As Single
        Get
            Return radonConcentrationSet
        End Get
        Set(value As Single)
            radonConcentrationSet = value
        End Set
    End Property

    Public Function input() As Boolean
        ' True if any of the four settings is strictly positive; a negative working level,
        ' emission or concentration counts as no input.
        Return radonWLSet > 0 OrElse radonEmission > 0 OrElse radonAddition > 0 OrElse radonConcentrationSet > 0
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        ' Copies through the properties, so gasRadonAddition passes the clamp again, which leaves
        ' an already non-negative value unchanged.
        Return New RadonDesign() With
        {
        .gasRadonWLSet = gasRadonWLSet,
        .gasRadonEmission = gasRadonEmission,
        .gasRadonAddition = gasRadonAddition,
        .gasRadonConcentrationSet = gasRadonConcentrationSet
        }
    End Function
End Class
