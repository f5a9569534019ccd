' Lets the part's test project (tests/001_FenvoLio.Tests) reach the forms' Friend controls and mdlCommon.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("001_FenvoLio.Tests")>
