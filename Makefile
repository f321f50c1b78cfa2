# Builds the native stand-ins in stubs/ and the programs, runs all tests, and starts each program.
# The programs and tests need an X display: run headless under xvfb-run, as the README shows.
export LD_LIBRARY_PATH := $(CURDIR)/stubs/bin$(if $(LD_LIBRARY_PATH),:$(LD_LIBRARY_PATH))
SHELL := /bin/bash
.SHELLFLAGS := -o pipefail -c
STUBS = stubs/bin/libUniDAQ.so stubs/bin/libPCIELM4.so
TESTS = 001_DIO/tests/DIO.Tests.vbproj \
	002_PCIELM4IODiag/tests/App.Tests/App.Tests.vbproj \
	002_PCIELM4IODiag/tests/DIO.Tests/DIO.Tests.csproj

.PHONY: test run-dio run-diag run-diag-cs

test: $(STUBS)
	@rm -f stubs/bin/test.log; status=0; \
	for project in $(TESTS); do dotnet test $$project | tee -a stubs/bin/test.log || status=1; done; \
	awk '/^(Passed|Failed)! /{gsub(",","");p+=$$6;f+=$$4} END{print p " passed, " f " failed"}' stubs/bin/test.log; \
	rm stubs/bin/test.log; exit $$status

stubs/bin/lib%.so: stubs/%.c
	mkdir -p stubs/bin
	gcc -Wall -O2 -shared -fPIC -o $@ $< -lm

run-dio: $(STUBS)
	dotnet build 001_DIO/src/DIO.vbproj
	mono 001_DIO/src/bin/Debug/net48/DIO.exe

run-diag: $(STUBS)
	dotnet build 002_PCIELM4IODiag/src/App.vbproj
	mono 002_PCIELM4IODiag/src/bin/Debug/net48/App.exe

run-diag-cs: $(STUBS)
	dotnet build 002_PCIELM4IODiag/src/DIO/DIO.csproj
	mono 002_PCIELM4IODiag/src/DIO/bin/Debug/net48/DIO.exe
