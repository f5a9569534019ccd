' Lets the part's test project (tests/002_CALROVIACPA.Tests) reach the control's Friend fields.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("002_CALROVIACPA.Tests")>
