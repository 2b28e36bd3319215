# make test: builds the stand-in library, the program and the tests, and runs the tests under Xvfb.
# make run: builds and starts the program (xvfb-run -a make run where there is no display).
BIN = src/bin/Release/net48
TESTS = tests/DemoNET.Tests
TESTBIN = $(TESTS)/bin/Release/net48
LIB = stubs/sevZip40/libsevZip40.so
XUNIT = $(shell dotnet nuget locals global-packages -l | sed -n 's/^global-packages: //p')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe

.PHONY: build run test

$(LIB): stubs/sevZip40/sevZip40.c
	gcc -shared -fPIC -O2 -Wall -fvisibility=hidden -o $@ $< -lzip

build: $(LIB)
	dotnet build -c Release src/DemoNET.vbproj
	cp $(LIB) $(BIN)/

run: build
	cd $(BIN) && mono DemoNET.exe

test: $(LIB)
	dotnet build -c Release $(TESTS)/DemoNET.Tests.vbproj
	cp $(LIB) $(TESTBIN)/
	timeout 1200 xvfb-run -a mono $(XUNIT) $(TESTBIN)/DemoNET.Tests.dll -noshadow -parallel none
