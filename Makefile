# Builds the stand-ins and the three programs; `make test` also runs every test under Xvfb.
STUBS := stubs/bin
# The runner is copied beside each test assembly, so that Application.StartupPath (where the VB
# programs keep their INI) is the test output folder.
RUNNER := $(HOME)/.nuget/packages/xunit.runner.console/2.9.3/tools/net48
TESTS := 001_CSsample/tests/bin/Debug/net48/CSsample.Tests.dll \
	002_PCRW32VB2008VBsample/tests/bin/Debug/net48/PCRW32VB2008VBsample.Tests.dll \
	003_PCRW32VB2005/tests/bin/Debug/net48/App.Tests.dll

.PHONY: all test
all: $(STUBS)/libPCardRW32.so $(STUBS)/libWin32.so
	dotnet build stubs/PCardRW32/PCardRW32.csproj -nologo -v q
	dotnet build PCRW32.slnx -nologo -v q

$(STUBS)/libPCardRW32.so: stubs/PCardRW32/PCardRW32.c
	mkdir -p $(STUBS) && gcc -shared -fPIC -O2 -Wall -o $@ $< -lpthread

$(STUBS)/libWin32.so: stubs/Win32/Win32.c
	mkdir -p $(STUBS) && gcc -shared -fPIC -O2 -Wall -o $@ $<

test: all
	@rc=0; for t in $(TESTS); do rm -f $$t.xml; cp $(RUNNER)/* $$(dirname $$t)/; \
		MONO_IOMAP=all xvfb-run -a mono $$(dirname $$t)/xunit.console.exe $$t -noshadow -noappdomain -parallel none -xml $$t.xml || rc=1; \
	done; \
	cat $(addsuffix .xml,$(TESTS)) 2>/dev/null | grep -o '<assembly [^>]*' | grep -o ' \(passed\|failed\)="[0-9]*"' | \
		awk -F'"' '/passed/ {p += $$2} /failed/ {f += $$2} END {print p + 0 " passed, " f + 0 " failed"}'; \
	exit $$rc
