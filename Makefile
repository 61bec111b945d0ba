# Builds the Windows DLL stand-ins, the program and its tests.
#   make test   builds everything and runs the tests in Xvfb on a fresh registry folder
#   make run    builds the program and starts it
CONFIG = Release
EXE = src/bin/$(CONFIG)/net48/EasySetOPOSLD.exe
TESTS = tests/EasySetOPOSLD.Tests/bin/$(CONFIG)/net48
export LD_LIBRARY_PATH := $(CURDIR)/stubs/win32
export MONO_IOMAP := all

.PHONY: stubs build test run

stubs:
	$(MAKE) -C stubs/win32

build: stubs
	dotnet build -c $(CONFIG) -nologo -v q -clp:ErrorsOnly tests/EasySetOPOSLD.Tests

test: build
	cd $(TESTS) && MONO_REGISTRY_PATH=$$(mktemp -d) xvfb-run -a -s "-screen 0 1280x1024x24" \
		mono xunit.console.exe EasySetOPOSLD.Tests.dll -noshadow -appdomains denied -parallel none

run: stubs
	dotnet build -c $(CONFIG) -nologo -v q -clp:ErrorsOnly src
	mono $(EXE)
