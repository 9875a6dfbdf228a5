#!/bin/sh
echo "step apyprint"
