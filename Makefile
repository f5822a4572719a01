# Builds the engine stand-in and both parts; "make test" runs the tests, "make run" starts the program.
export LD_LIBRARY_PATH := $(CURDIR)/stubs$(if $(LD_LIBRARY_PATH),:$(LD_LIBRARY_PATH))
PROGRAM := 001_PISOCANvb/src/bin/Debug/net48/PISOCANvb.exe

.PHONY: build test run

stubs/libVxCAN.so: stubs/VxCAN.c
	gcc -shared -fPIC -O2 -Wall -Wextra -o $@ $<

build: stubs/libVxCAN.so
	dotnet build 001_PISOCANvb/src

test: stubs/libVxCAN.so
	xvfb-run -a dotnet test 001_PISOCANvb/tests

run: build
	mono $(PROGRAM)
