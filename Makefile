# Builds everything; `make test` runs every test under Xvfb. See README.md.
build:
	dotnet build InSight.slnx

test: build
	xvfb-run -a dotnet test InSight.slnx --no-build

example: build
	mono 001_CustomTools/example/bin/Debug/net48/CustomToolsExample.exe

.PHONY: build test example
