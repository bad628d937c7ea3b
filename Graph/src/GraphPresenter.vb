' Declares a public class with no members; these imports apply file-wide.
Imports DynDataDisp
Imports PlugInDTO
Imports SysCalc
Imports PcComponentized.Com.FRF.Analysis
Imports CFSTools
Imports System.Math


Public Class GraphPresenter
End Class
