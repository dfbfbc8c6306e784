# `make` builds the MEGSV stand-in, both programs and the tests; `make test` also runs the tests.
LIB = stubs/MEGSV/libMEGSV.so
RUNNER = $(or $(NUGET_PACKAGES),$(HOME)/.nuget/packages)/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
ORDINALS = GSVactivate='\#10' GSVrelease='\#11' GSVread='\#21' GSVgetFreq='\#51' GSVDispGetNorm='\#126' GSVDispGetUnit='\#127'

all: $(LIB)
	dotnet build tests/Tests.vbproj

$(LIB): stubs/MEGSV/MEGSV.c
	gcc -c -fPIC -o stubs/MEGSV/MEGSV.o $<
	objcopy $(addprefix --redefine-sym ,$(ORDINALS)) stubs/MEGSV/MEGSV.o
	gcc -shared -o $@ stubs/MEGSV/MEGSV.o

test: all
	LD_LIBRARY_PATH=$(CURDIR)/stubs/MEGSV mono $(RUNNER) tests/bin/Debug/net48/Tests.dll -noshadow -parallel none

.PHONY: all test
