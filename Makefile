# make test: builds the stand-ins, the program and its tests, and runs the tests (needs a display: xvfb-run).
# make run: builds and starts the program with the stand-ins of stubs/.
STUBS = stubs/libecommlib.so stubs/libptyserial.so
RUNNER = $(HOME)/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
STUBENV = LD_LIBRARY_PATH=$(CURDIR)/stubs LD_PRELOAD=$(CURDIR)/stubs/libptyserial.so

stubs/lib%.so: stubs/%.c
	gcc -shared -fPIC -O2 -o $@ $< -ldl

run: $(STUBS)
	dotnet build src
	$(STUBENV) mono src/bin/Debug/net48/CANkeyPaddemo.exe

test: $(STUBS)
	dotnet build tests
	$(STUBENV) mono $(RUNNER) tests/bin/Debug/net48/CANkeyPadDemoTests.dll

.PHONY: run test
