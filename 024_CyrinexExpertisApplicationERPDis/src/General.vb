' Shared numeric display pattern: grouped thousands, one to four decimals.
Option Strict On
Option Explicit On
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Module General
    Public Const NUMERIC_FORMAT As String = "#,0.0###"

   End Module
