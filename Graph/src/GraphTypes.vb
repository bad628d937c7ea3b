' Declares plain value types that hold graph axis settings, minimum and maximum readings, and
' scale bounds, plus an enum naming the reading fields.
Option Strict On
Option Explicit On
Imports AnsurTypeLib
Public Structure TGraphAxis
    Public FirstTick As Single
    Public LastTick As Single
    Public TickStep As Single
    Public Resolution As Long
    Public Zero As Integer
    Public PointStep As Single
    ''' <summary>
    ''' Typed with a type from the imported AnsurTypeLib library.
    ''' </summary>
    Public Position As __MIDL___MIDL_itf_Ansur_TypeLib_0161_0001
End Structure

Public Structure TMinMax
    Public Min As Single
    Public Max As Single
    Public high As Single
    Public low As Single
    Public elapsedTime As Integer
    Public sMinDraw As Single
    Public sMaxDraw As Single
    Public sAvgDraw As Single
End Structure

''' <summary>
''' The member order differs from the field order in TMinMax, with elapsedTime first here.
''' </summary>
Public Enum MinMax
    elapsedTime
    Min
    Max
    high
    low
    sMinDraw
    sMaxDraw
    sAvgDraw
End Enum


Public Structure TScaleBounds
    Public Min As Single
    Public Span As Single
End Structure
