' Declares the form class frmHelpOldLayout, which defines no members here.
Imports System.Security.Cryptography.X509Certificates

Public Class frmHelpOldLayout

End Class
