# Builds the stand-ins and everything else; `make test` runs every test under Xvfb. See README.md.
STUBS := $(CURDIR)/stubs
PROGRAM := 002_InSightforWindows/src/bin/Debug/net48/InSightforWindows.exe
RUN := LD_LIBRARY_PATH=$(STUBS)/lib PATH=$(STUBS):$$PATH

build: $(STUBS)/lib/libavicap32.so $(STUBS)/lib/libuser32.so
	dotnet build InSight.slnx

$(STUBS)/lib/lib%.so: $(STUBS)/%.c $(STUBS)/cameras.h
	mkdir -p $(STUBS)/lib
	gcc -Wall -shared -fPIC -o $@ $<

# Each test run starts with fresh user settings (a fresh trial count) in a new folder.
test: build
	$(RUN) XDG_DATA_HOME=$$(mktemp -d) xvfb-run -a dotnet test InSight.slnx --no-build --blame-hang-timeout 3m

start: build
	$(RUN) mono $(PROGRAM)

server: build
	mono stubs/UpdateServer/bin/Debug/net48/UpdateServer.exe $(FOLDER) $(PORT)

example: build
	mono 001_CustomTools/example/bin/Debug/net48/CustomToolsExample.exe

.PHONY: build test start server example
