' The tests of the program (tests/MinuteTraq.Tests) reach its Friend members (forms' controls, helpers).
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("MinuteTraq.Tests")>
